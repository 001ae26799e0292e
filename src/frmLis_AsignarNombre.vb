' An on-screen keyboard form for entering or editing a name. It starts from mNomCli, and each
' letter, space or backspace button edits strCve, which is then copied into txtCve. Enter stores
' the text back in mNomCli with mResp 0 and closes. If the text is empty it shows an error and
' stays open instead. Salir closes with mResp 1 and an empty mNomCli.
Imports System.Windows.Forms.Form
Imports dllInstServSierra
Public Class frmLis_AsignarNombre

    ''' <summary>
    ''' The name being built. The key handlers change this field and then copy it to txtCve, but
    ''' Enter reads txtCve.Text, so every handler must keep the two equal.
    ''' </summary>
    Dim strCve As String
    Private Sub frmPos_AsignarNombre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Seeding from mNomCli lets an existing name be edited. strCve is then copied from the box
        ' so the first key press appends to that text instead of replacing it.
        txtCve.Text = mNomCli
        strCve = txtCve.Text
        ' Focuses the box and puts the caret after the seeded text.
        Cursor_AlFinal()

        'REDIMENSIONAR FORMA e INSERTAR LOGO SI EXISTE
        Dim Logo As claseLogoSierra
        ' The form is resized to mWidht and mHeight before CenterToScreen, because centering uses
        ' the current size.
        Dim resize_form As New claseResizeForm()
        resize_form.ResizeForm(Me, mWidht, mHeight)
        Me.CenterToScreen()

        Logo = New claseLogoSierra()
        Logo.clase_ExhibeLogo()
    End Sub
    ''' <summary>
    ''' Every letter handler follows this pattern: append one character, then refresh the box. For
    ''' example, "ANA" followed by Q gives "ANAQ".
    ''' </summary>
    Private Sub btnQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQ.Click
        strCve = strCve & "Q"
        txtCve.Text = strCve
    End Sub
    Private Sub btnW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnW.Click
        strCve = strCve & "W"
        txtCve.Text = strCve
    End Sub
    Private Sub btnE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE.Click
        strCve = strCve & "E"
        txtCve.Text = strCve
    End Sub
    Private Sub btnR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR.Click
        strCve = strCve & "R"
        txtCve.Text = strCve
    End Sub
    Private Sub btnT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnT.Click
        strCve = strCve & "T"
        txtCve.Text = strCve
    End Sub
    Private Sub btnY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnY.Click
        strCve = strCve & "Y"
        txtCve.Text = strCve
    End Sub
    Private Sub btnU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnU.Click
        strCve = strCve & "U"
        txtCve.Text = strCve
    End Sub
    Private Sub btnI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnI.Click
        strCve = strCve & "I"
        txtCve.Text = strCve
    End Sub
    Private Sub btnO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnO.Click
        strCve = strCve & "O"
        txtCve.Text = strCve
    End Sub
    Private Sub btnP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnP.Click
        strCve = strCve & "P"
        txtCve.Text = strCve
    End Sub
    Private Sub btnA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnA.Click
        strCve = strCve & "A"
        txtCve.Text = strCve
    End Sub
    Private Sub btnS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnS.Click
        strCve = strCve & "S"
        txtCve.Text = strCve
    End Sub
    Private Sub btnD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnD.Click
        strCve = strCve & "D"
        txtCve.Text = strCve
    End Sub
    Private Sub btnF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF.Click
        strCve = strCve & "F"
        txtCve.Text = strCve
    End Sub
    Private Sub btnG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnG.Click
        strCve = strCve & "G"
        txtCve.Text = strCve
    End Sub
    Private Sub btnH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnH.Click
        strCve = strCve & "H"
        txtCve.Text = strCve
    End Sub
    Private Sub btnJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJ.Click
        strCve = strCve & "J"
        txtCve.Text = strCve
    End Sub
    Private Sub btnK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnK.Click
        strCve = strCve & "K"
        txtCve.Text = strCve
    End Sub
    Private Sub btnL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnL.Click
        strCve = strCve & "L"
        txtCve.Text = strCve
    End Sub
    Private Sub btnZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZ.Click
        strCve = strCve & "Z"
        txtCve.Text = strCve
    End Sub
    Private Sub btnX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnX.Click
        strCve = strCve & "X"
        txtCve.Text = strCve
    End Sub
    Private Sub btnC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC.Click
        strCve = strCve & "C"
        txtCve.Text = strCve
    End Sub
    Private Sub btnV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnV.Click
        strCve = strCve & "V"
        txtCve.Text = strCve
    End Sub
    Private Sub btnB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB.Click
        strCve = strCve & "B"
        txtCve.Text = strCve
    End Sub
    Private Sub btnN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN.Click
        strCve = strCve & "N"
        txtCve.Text = strCve
    End Sub
    ''' <summary>
    ''' This button adds Ñ, which has no key of its own on a plain letter layout.
    ''' </summary>
    Private Sub btnNN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNN.Click
        strCve = strCve & "Ñ"
        txtCve.Text = strCve
    End Sub
    Private Sub btnM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM.Click
        strCve = strCve & "M"
        txtCve.Text = strCve
    End Sub
   
    ''' <summary>
    ''' Adds a space so names can have more than one word.
    ''' </summary>
    Private Sub btnBarra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarra.Click
        strCve = strCve & " "
        txtCve.Text = strCve
    End Sub
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Guards against an empty string. Without it the length passed to Mid would be -1, which
        ' Mid rejects. For example, "ABC" gives Mid("ABC", 1, 2) = "AB".
        If Len(strCve) <> 0 Then
            strCve = Mid(strCve, 1, Len(strCve) - 1)
            txtCve.Text = strCve
        End If

    End Sub
    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter.Click
        ' mResp is set to 0 just before the test, so the If only checks for an empty name.
        mResp = 0
        mNomCli = txtCve.Text

        ' With an empty name the message text is stored in mMsg and shown, and the form stays
        ' open, so Enter cannot close the form without a name.
        If (mResp = 0) And (mNomCli = "") Then
            mMsg = "Debe asignar un nombre"
            Mensaje_Error()
            Exit Sub
        End If
        Me.Close()

    End Sub
    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        ' Cancelling returns mResp 1 and clears mNomCli, so any seeded name is dropped.
        mResp = 1
        mNomCli = ""
        Me.Close()
    End Sub
    Private Sub Mensaje_Error()
        ' A wait cursor is shown while the message form is created. The form is shown modally and
        ' disposed once closed, then the cursor is restored.
        Cursor.Current = Cursors.WaitCursor
        Dim mensaje As New frmLis_Mensaje
        mensaje.ShowDialog()
        mensaje.Dispose()
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub Cursor_AlFinal()
        txtCve.Focus()

        txtCve.DeselectAll()
        ' DeselectAll sets SelectionLength to 0, so this sets SelectionStart to the text length.
        ' For example, "JUAN" gives 4, which puts the caret after the last character.
        txtCve.SelectionStart = txtCve.SelectionLength + txtCve.Text.Length
    End Sub
End Class
