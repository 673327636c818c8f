Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GardienOpenVPN.frmPpl
        End Sub
    End Class
End Namespace
