Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ExcelRead.frmMain
        End Sub
    End Class
End Namespace
