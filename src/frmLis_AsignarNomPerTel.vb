''' <summary>
''' An on-screen keyboard form for entering a name by tapping letter buttons. On load, a private
''' buffer is seeded from the shared mNomCli. Each key press changes the buffer and copies it into
''' txtNom. Enter accepts a non-empty name and closes the form, while Salir cancels. The outcome is
''' left only in the shared mNomCli and mResp values: 0 with a name means accepted, and 1 with an
''' empty string means cancelled.
''' </summary>
Public Class frmLis_AsignarNomPerTel
    ''' <summary>
    ''' The buffer that every letter, space and backspace handler edits. txtNom is overwritten from
    ''' it on each press, so text typed straight into txtNom is replaced at the next button press.
    ''' </summary>
    Private strCve As String
    Private Sub frmPos_AsignarNombre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtNom.Text = mNomCli
        ' Seeding from the shown text makes the first key press extend an existing name instead of
        ' replacing it, e.g. "ANA" followed by Q gives "ANAQ".
        strCve = txtNom.Text
        Dim claResize As New claseResizeForm
        ' Scales the form's layout using the shared mWidht and mHeight values before centring it.
        Call claResize.ResizeForm(Me, mWidht, mHeight)
        Me.CenterToScreen()

        Dim LogoSierra As New claseLogoSierra
        LogoSierra.clase_ExhibeLogo()


    End Sub

    Private Sub btnQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQ.Click
        ' Every letter handler repeats this pattern: append one fixed character to the buffer,
        ' then show the whole buffer again.
        strCve = strCve & "Q"
        txtNom.Text = strCve
    End Sub

    Private Sub btnW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnW.Click
        strCve = strCve & "W"
        txtNom.Text = strCve
    End Sub

    Private Sub btnE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE.Click
        strCve = strCve & "E"
        txtNom.Text = strCve
    End Sub

    Private Sub btnR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR.Click
        strCve = strCve & "R"
        txtNom.Text = strCve
    End Sub

    Private Sub btnT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnT.Click
        strCve = strCve & "T"
        txtNom.Text = strCve
    End Sub

    Private Sub btnY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnY.Click
        strCve = strCve & "Y"
        txtNom.Text = strCve
    End Sub

    Private Sub btnU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnU.Click
        strCve = strCve & "U"
        txtNom.Text = strCve
    End Sub

    Private Sub btnI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnI.Click
        strCve = strCve & "I"
        txtNom.Text = strCve
    End Sub

    Private Sub btnO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnO.Click
        strCve = strCve & "O"
        txtNom.Text = strCve
    End Sub

    Private Sub btnP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnP.Click
        strCve = strCve & "P"
        txtNom.Text = strCve
    End Sub

    Private Sub btnA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnA.Click
        strCve = strCve & "A"
        txtNom.Text = strCve
    End Sub


    Private Sub btnS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnS.Click
        strCve = strCve & "S"
        txtNom.Text = strCve
    End Sub

    Private Sub btnD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnD.Click
        strCve = strCve & "D"
        txtNom.Text = strCve
    End Sub

    Private Sub btnF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF.Click
        strCve = strCve & "F"
        txtNom.Text = strCve
    End Sub

    Private Sub btnG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnG.Click
        strCve = strCve & "G"
        txtNom.Text = strCve
    End Sub

    Private Sub btnH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnH.Click
        strCve = strCve & "H"
        txtNom.Text = strCve
    End Sub

    Private Sub btnJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJ.Click
        strCve = strCve & "J"
        txtNom.Text = strCve
    End Sub

    Private Sub btnK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnK.Click
        strCve = strCve & "K"
        txtNom.Text = strCve
    End Sub

    Private Sub btnL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnL.Click
        strCve = strCve & "L"
        txtNom.Text = strCve
    End Sub

    Private Sub btnZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZ.Click
        strCve = strCve & "Z"
        txtNom.Text = strCve
    End Sub

    Private Sub btnX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnX.Click
        strCve = strCve & "X"
        txtNom.Text = strCve
    End Sub

    Private Sub btnC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC.Click
        strCve = strCve & "C"
        txtNom.Text = strCve
    End Sub

    Private Sub btnV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnV.Click
        strCve = strCve & "V"
        txtNom.Text = strCve
    End Sub

    Private Sub btnB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB.Click
        strCve = strCve & "B"
        txtNom.Text = strCve
    End Sub

    Private Sub btnN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN.Click
        strCve = strCve & "N"
        txtNom.Text = strCve
    End Sub

    Private Sub btnNN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNN.Click
        ' Ñ has its own button so names that need it can be entered with the on-screen keys alone.
        strCve = strCve & "Ñ"
        txtNom.Text = strCve
    End Sub

    Private Sub btnM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM.Click
        strCve = strCve & "M"
        txtNom.Text = strCve
    End Sub

    Private Sub btnBarra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarra.Click
        ' The space bar appends a plain space, so names can hold several words and may end with a
        ' trailing space.
        strCve = strCve & " "
        txtNom.Text = strCve
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' This guard is needed because Mid with a length of -1 raises an error on an empty buffer.
        ' When it is non-empty, "ANA" becomes Mid("ANA", 1, 2) = "AN".
        If Len(strCve) <> 0 Then
            strCve = Mid(strCve, 1, Len(strCve) - 1)
            txtNom.Text = strCve
        End If
    End Sub

    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter.Click
        ' Resetting mResp to 0 first makes the test below depend only on whether the name is
        ' empty.
        mResp = 0


        ' The name is read from txtNom, not from strCve, so any text typed directly into the box
        ' is what gets accepted.
        mNomCli = txtNom.Text
        If mResp = 0 And mNomCli = "" Then
            ' On an empty name the form stays open, but mNomCli has already been set to the empty
            ' string.
            mMsg = "Debe asignar un nombre"
            Mensaje_Error()
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        ' Cancelling sets mResp to 1 and clears the name, which tells it apart from an accepted
        ' name (mResp 0 and non-empty).
        mResp = 1
        mNomCli = ""
        Me.Close()
    End Sub

    Private Sub Mensaje_Error()
        ' The dialog is modal, so the wait cursor stays until it is closed. Only then is it
        ' disposed and the default cursor restored.
        Cursor.Current = Cursors.WaitCursor
        Dim imMsg As New frmLis_Mensaje()
        imMsg.ShowDialog()
        imMsg.Dispose()
        Cursor.Current = Cursors.Default

    End Sub
End Class
