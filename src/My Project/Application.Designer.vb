Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.小学３年算数かけ算の筆算.FormMain
        End Sub
    End Class
End Namespace
