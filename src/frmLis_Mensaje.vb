''' <summary>
''' Shows a message dialog that beeps, displays the text in mMsg, and closes when BtnEnter is
''' clicked or after enough timer ticks.
''' </summary>
Public Class frmLis_Mensaje
    Dim intK As Integer
    Private Sub frmPos_Mensaje_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Beep()

        lblMsg.Text = mMsg

        BtnEnter.Focus()

        intK = 0
        Timer1.Enabled = True

        Dim claResize As New claseResizeForm
        claResize.ResizeForm(Me, mWidht, mHeight)
        Me.CenterToScreen()
        Dim logoSierra As New claseLogoSierra
        logoSierra.clase_ExhibeLogo()
        Try
            Me.Icon = logoSierra.clase_icon
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEnter.Click

        Me.Close()

    End Sub

  
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        intK += 1
        ' Tick count is compared with the interval itself, so an Interval of 100 closes the form
        ' after 101 ticks, about 10.1 seconds.
        If intK > Me.Timer1.Interval Then
            Me.Timer1.Enabled = False
            Me.Close()
        End If
    End Sub
End Class
