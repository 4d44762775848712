''' <summary>
''' Yes sets the owner form's Name from FormStage and, when the owner is FormStage, calls
''' SelectStage; No also closes the owner.
''' </summary>
Public Class FormTryOrNot
    Private Sub BtnYes_Click(sender As Object, e As EventArgs) Handles BtnYes.Click
        Me.Owner.Name = FormStage.ToString
        If Me.Owner Is FormStage Then FormStage.SelectStage()
        Me.Close()
    End Sub

    Private Sub BtnNo_Click(sender As Object, e As EventArgs) Handles BtnNo.Click
        Me.Owner.Close()
        Me.Close()
    End Sub
End Class
