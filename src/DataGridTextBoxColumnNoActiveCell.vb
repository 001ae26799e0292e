'---------------------------------------------------------------
'   Columna de texto de un DataGrid que nunca abre la caja de
'   edición en su celda.
'---------------------------------------------------------------
Public Class DataGridTextBoxColumnNoActiveCell
    Inherits DataGridTextBoxColumn
    '
    Protected Overrides Sub Edit(ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal bounds As Rectangle, ByVal [readOnly] As Boolean, ByVal instantText As String, ByVal cellIsVisible As Boolean)
    End Sub
End Class
