''' <summary>
''' Keypad dialog: any of its twelve keys stores the pressed button in TenKey and closes, so the
''' opener reads TenKey once the dialog returns.
''' </summary>
Public Class FormSoftwareKey
    Public TenKey As Button                     '押されたボタン

    Private Sub Key_Click(sender As Object, e As EventArgs) Handles Btn0.Click, Btn1.Click, Btn2.Click, Btn3.Click, Btn4.Click, Btn5.Click, Btn6.Click, Btn7.Click, Btn8.Click, Btn9.Click, BtnTimes.Click, BtnBackSlash.Click
        TenKey = DirectCast(sender, Button)
        Me.Close()
    End Sub
End Class
