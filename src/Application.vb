Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ' The default instance of frmLis_MenuPrincipal becomes the startup form.
            Me.MainForm = Global.JalviTix.frmLis_MenuPrincipal
        End Sub
    End Class
End Namespace
