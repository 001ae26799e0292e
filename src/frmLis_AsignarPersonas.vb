''' <summary>
''' Keypad dialog for the party size of the current client, shared with the rest of the program
''' through mPer and mResp. On load the box is empty for a new client (mNvoCli) or shows mPer, and
''' strPer mirrors the box. Digit buttons append their own Text only while strPer is shorter than
''' MaxLength, and back drops the last character, so pressing 1 then 2 gives "12". Enter rejects a
''' box whose Val is 0 (empty, "0" or "00") by setting mMsg and showing frmLis_Mensaje while the
''' form stays open. Otherwise it sets mResp 0 and mPer to Val of the text ("05" gives 5). Exit sets
''' mResp 1 and mPer 0.
''' </summary>
Public Class frmLis_AsignarPersonas
    Dim strPer As String
    Private Sub frmLis_AsignarPersonas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Cliente nuevo: vacío. Cambio: las personas del cliente seleccionado.
        If mNvoCli Then
            txtPer.Text = ""
        Else
            txtPer.Text = mPer
        End If
        strPer = txtPer.Text

        'REDIMENSIONAR FORMA e INSERTAR LOGO SI EXISTE
        Dim resize_form As New claseResizeForm()
        resize_form.ResizeForm(Me, mWidht, mHeight)
        Me.CenterToScreen()

        Dim Logo As New claseLogoSierra()
        Logo.clase_ExhibeLogo()
    End Sub
    Private Sub btnNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn0.Click, btn1.Click, btn2.Click, btn3.Click, btn4.Click, btn5.Click, btn6.Click, btn7.Click, btn8.Click, btn9.Click
        If Len(strPer) < txtPer.MaxLength Then
            strPer = strPer & sender.Text
            txtPer.Text = strPer
        End If
    End Sub
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        If Len(strPer) <> 0 Then
            strPer = Mid(strPer, 1, Len(strPer) - 1)
            txtPer.Text = strPer
        End If
    End Sub
    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter.Click
        If Val(txtPer.Text) = 0 Then
            mMsg = "Debe asignar el número de personas"
            Mensaje_Error()
            Exit Sub
        End If
        mResp = 0
        mPer = Val(txtPer.Text)
        Me.Close()
    End Sub
    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        mResp = 1
        mPer = 0
        Me.Close()
    End Sub
    Private Sub Mensaje_Error()
        Cursor.Current = Cursors.WaitCursor
        Dim mensaje As New frmLis_Mensaje
        mensaje.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub
End Class
