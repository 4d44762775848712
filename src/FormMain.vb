''' <summary>
''' Loads per-stage attempt counts at startup and opens the chosen stage modally. Startup reads a
''' Shift_JIS file of "stage,count" lines into the twelve-slot ChallengeTimes array. Each of the
''' twelve stage buttons shares one handler, which sets NowStage from the button's caption and then
''' shows FormStage as a dialog.
''' </summary>
Public Class FormMain
    Public NowStage As Integer                  '選ばれたステージ（1～12）
    Public ChallengeTimes(11) As Integer        'ステージごとの挑戦回数（ステージ1は0番）

    '前回までの挑戦回数を読み込む
    Private Sub FormMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The file sits in a Parts folder beside the executable; if it is absent, every count
        ' stays 0.
        Dim FileName As String = Application.StartupPath & "\Parts\ChallengeTimes.txt"
        If System.IO.File.Exists(FileName) Then
            For Each Line As String In System.IO.File.ReadAllLines(FileName, System.Text.Encoding.GetEncoding("shift_jis"))
                Dim Buff() As String = Line.Split(","c)             'ステージ番号,挑戦回数
                ' Stage numbers in the file are 1-based, so the line "3,6" sets ChallengeTimes(2)
                ' to 6.
                ChallengeTimes(CInt(Buff(0)) - 1) = CInt(Buff(1))
            Next
        End If
    End Sub

    'ステージを選ぶ
    Private Sub BtnStage_Click(sender As Object, e As EventArgs) Handles BtnStage1.Click, BtnStage2.Click, BtnStage3.Click, BtnStage4.Click, BtnStage5.Click, BtnStage6.Click, BtnStage7.Click, BtnStage8.Click, BtnStage9.Click, BtnStage10.Click, BtnStage11.Click, BtnStage12.Click
        ' The caption doubles as the stage number, so the buttons must be captioned "1" to "12".
        NowStage = CInt(DirectCast(sender, Button).Text)
        FormStage.ShowDialog()
        ' Disposing the default instance makes the next click build a fresh FormStage.
        FormStage.Dispose()
    End Sub
End Class
