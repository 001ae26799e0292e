''' <summary>
''' Asks what to do with the current client, whose name is shown from mNomCli. Each button writes
''' its code into the shared mResp and closes the form: 1 assigns the table, 0 cancels the client
''' and 2 makes no change. Closing the window any other way leaves mResp as it was. On load the form
''' is scaled from the 1024x768 design size to the primary screen and then centred.
''' </summary>
Public Class frmLis_Asignar
    Private Sub frmLis_Asignar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblNom.Text = mNomCli

        'REDIMENSIONAR FORMA e INSERTAR LOGO SI EXISTE
        Dim resize_form As New claseResizeForm()
        resize_form.ResizeForm(Me, mWidht, mHeight)
        Me.CenterToScreen()

        Dim Logo As New claseLogoSierra()
        Logo.clase_ExhibeLogo()
    End Sub
    Private Sub btnSi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSi.Click
        'Asigna la mesa
        mResp = 1
        Me.Close()
    End Sub
    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        'Cancela el cliente
        mResp = 0
        Me.Close()
    End Sub
    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        'Sin cambios
        mResp = 2
        Me.Close()
    End Sub
End Class
