'---------------------------------------------------------------
'   Ajusta una forma, sus controles y las columnas de sus grids
'   del tamaño de pantalla con el que se diseñó al de la pantalla
'   principal.
'---------------------------------------------------------------
Public Class claseResizeForm
    Dim sngFacX As Single = 1
    Dim sngFacY As Single = 1
    '
    Public Sub ResizeForm(ByVal frmForma As Form, ByVal intAncho As Integer, ByVal intAlto As Integer)
        sngFacX = Screen.PrimaryScreen.Bounds.Width / intAncho
        sngFacY = Screen.PrimaryScreen.Bounds.Height / intAlto
        frmForma.Scale(New SizeF(sngFacX, sngFacY))
    End Sub
    '
    Public Sub ResizeGridView()
        For Each colGrid As DataGridViewColumn In mGrdView.Columns
            colGrid.Width = CInt(colGrid.Width * sngFacX)
        Next
    End Sub
    '
    Public Sub ResizeGrid()
        For Each tabEstilo As DataGridTableStyle In mGrd.TableStyles
            For Each colGrid As DataGridColumnStyle In tabEstilo.GridColumnStyles
                colGrid.Width = CInt(colGrid.Width * sngFacX)
            Next
        Next
    End Sub
End Class
