Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.AdvWordFindReplacePro6.frmMain
        End Sub
    End Class
End Namespace
