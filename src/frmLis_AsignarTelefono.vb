''' <summary>
''' Keypad dialog for the phone number of the current client, passed back through mTel and mResp. On
''' load the box is empty for a new client (mNvoCli) or shows mTel, and strTel mirrors it. Digit
''' buttons append their Text while strTel is shorter than MaxLength, and back removes the last
''' character. Clicking the picture puts mCveLoc into an empty box, after which digits go after it.
''' Enter rejects an empty box by setting mMsg and showing frmLis_Mensaje with the form left open,
''' and otherwise stores the text unchanged in mTel with mResp 0. Exit sets mResp 1 and assigns 0 to
''' the String mTel, which makes it "0".
''' </summary>
Public Class frmLis_AsignarTelefono
    Dim strTel As String
    Private Sub frmLis_AsignarTelefono_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Cliente nuevo: vacío. Cambio: el teléfono del cliente seleccionado.
        If mNvoCli Then
            txtTel.Text = ""
        Else
            txtTel.Text = mTel
        End If
        strTel = txtTel.Text

        'REDIMENSIONAR FORMA e INSERTAR LOGO SI EXISTE
        Dim resize_form As New claseResizeForm()
        resize_form.ResizeForm(Me, mWidht, mHeight)
        Me.CenterToScreen()

        Dim Logo As New claseLogoSierra()
        Logo.clase_ExhibeLogo()
    End Sub
    Private Sub btnNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn0.Click, btn1.Click, btn2.Click, btn3.Click, btn4.Click, btn5.Click, btn6.Click, btn7.Click, btn8.Click, btn9.Click
        If Len(strTel) < txtTel.MaxLength Then
            strTel = strTel & sender.Text
            txtTel.Text = strTel
        End If
    End Sub
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        If Len(strTel) <> 0 Then
            strTel = Mid(strTel, 1, Len(strTel) - 1)
            txtTel.Text = strTel
        End If
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        'La clave local sólo se pone en la caja vacía
        If txtTel.Text = "" Then
            strTel = mCveLoc
            txtTel.Text = strTel
        End If
    End Sub
    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter.Click
        If txtTel.Text = "" Then
            mMsg = "Debe asignar un teléfono"
            Mensaje_Error()
            Exit Sub
        End If
        mResp = 0
        mTel = txtTel.Text
        Me.Close()
    End Sub
    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        'El menú principal lee 0 como sin cambio
        mResp = 1
        mTel = 0
        Me.Close()
    End Sub
    Private Sub Mensaje_Error()
        Cursor.Current = Cursors.WaitCursor
        Dim mensaje As New frmLis_Mensaje
        mensaje.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub
End Class
