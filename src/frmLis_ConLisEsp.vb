' Shows, for the day picked in dtpFec, the rows of view vwCdx whose aSta is '1' and whose aFecR
' falls in that day, and adds count, minimum, maximum and average of aMin. Exhibe_grid fills the
' grid through a DataView, Cargar_Grid writes each row's time into aHorR, and Calcular_Totales
' runs separate scalar queries for the labels. A date change runs these three in that order.
' Printing passes the same DataView and a report mode to frmLis_ImpReportes through module-level
' variables.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic

Public Class frmLis_ConLisEsp
    ''' <summary>
    ''' Opened, closed and disposed on every Exhibe_grid call; the connection string is set again
    ''' before each Open.
    ''' </summary>
    Dim cnnBDPdv As New SqlConnection
    Dim cnnBDSum As New SqlConnection
    Dim cmdSum As New SqlCommand
    Dim strSum As String

    Dim dapPdv As New SqlDataAdapter
    Dim dasPdv As New DataSet
    Dim cmdPdv As New SqlCommand
    Dim strPdv As String
    Dim davPdv As New DataView
    Dim datPdv As New DataTable
    ''' <summary>
    ''' Both methods rebuild strFilFec, so the grid and the totals filter on the same day.
    ''' </summary>
    Dim strFiltro, strFilFec As String

    Dim strFecg As String
    Dim strHorR As String
    Dim intT, intMin As Integer

    Dim datFec1, datFec2 As Date

    ''' <summary>
    ''' A query that fails, or returns DBNull because no row matches, leaves 0 in these fields.
    ''' </summary>
    Dim decMinimo As Decimal
    Dim decMaximo As Decimal
    Dim decPromedio As Decimal
    Dim decMinutos As Decimal
    Dim decFolios As Decimal
   
    Private Sub frmLis_ConLisEsp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------------
        '       Muestra folios
        '-----------------------------
        Exhibe_grid()
        ' If the picker held another date, this assignment fires ValueChanged and reloads grid and
        ' totals; Calcular_Totales below runs in either case.
        dtpFec.Value = Today.Date
        Calcular_Totales()

        ' Default report mode; Imprimir_Lista may change it from mVecLis.
        modRep = 3

        Dim objResize As New claseResizeForm
        objResize.ResizeForm(Me, mWidht, mHeight)
        mGrd = grdPdv
        objResize.ResizeGrid()
        Me.CenterToScreen()

        Dim objLogo As New claseLogoSierra
        objLogo.clase_ExhibeLogo()
        ' If the logo image or icon cannot be obtained, the error is ignored and the form keeps
        ' its designer defaults.
        Try
            Me.PicLogo.Image = objLogo.clase_picLogo1c
        Catch exc As Exception
        End Try
        Try
            Me.Icon = objLogo.clase_icon
        Catch exc As Exception
        End Try

        dtpFec.Focus()
    End Sub
    Private Sub Exhibe_grid()

        ' The day is formatted as yyyyMMdd, so the filter covers 00:00 to 23:59:59 of that date in
        ' the text the query compares with aFecR.
        strFecg = Format(dtpFec.Value, "yyyyMMdd")

        ' Yields aFecR BETWEEN 'yyyyMMdd 00:00' AND 'yyyyMMdd 23:59:59' with the picked day filled
        ' in.
        strFilFec = "aFecR" + " " + "BETWEEN" + " " + _
                    PreparaStr(strFecg + " " + "00:00") + " " + "AND" + " " + _
                    PreparaStr(strFecg + " " + "23:59:59")

        Try
            cnnBDPdv.ConnectionString = modstrcnnBDPdv
            cnnBDPdv.Open()

            strPdv = "SELECT * FROM vwCdx " + _
                            " WHERE " + _
                            "aSta = " + PreparaStr("1") + " AND " + _
                            strFilFec

            dapPdv.SelectCommand = New SqlCommand(strPdv, cnnBDPdv)
            dasPdv = New DataSet
            ' A fresh DataSet each call, so rows from the previous day do not remain in the grid.
            dapPdv.Fill(dasPdv, "tabPdv")

            datPdv = dasPdv.Tables("tabPdv")

            If dasPdv Is Nothing = False Then
                davPdv = dasPdv.Tables("tabPdv").DefaultView
                grdPdv.DataSource = davPdv
            End If

        Catch exc As Exception
            MessageBox.Show(exc.Message, _
                               "Error", _
                               MessageBoxButtons.OK, _
                               MessageBoxIcon.Error)
        Finally
            dapPdv.Dispose()
            dasPdv.Dispose()
            cnnBDPdv.Close()
            cnnBDPdv.Dispose()
        End Try

        ' Provisional count from the view; Calcular_Totales overwrites it with the COUNT query
        ' result.
        lblFol.Text = davPdv.Count.ToString
    End Sub
    Private Function PreparaStr(ByVal strValor As String) As String
        '--------------------------------------------------------------------------
        'Sustituye apóstrofos por doble apóstrofos y concatena con apóstrofos
        'extremos que permitan el uso de caracteres 'no letras' (números, $, %, etc.)
        '--------------------------------------------------------------------------
        If strValor.Trim = "" Then
            ' Empty or all-blank input becomes the unquoted SQL keyword NULL.
            Return "NULL"
        Else
            ' For example O'Brien becomes 'O''Brien'; the value is trimmed only after the
            ' apostrophes are doubled.
            strValor = Replace(strValor, "'", "''")
            Return "'" + strValor.Trim + "'"
        End If
    End Function

    Private Sub dtpFec_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFec.ValueChanged
        '-------------------------------------------------
        'Cuando cambia la fecha exhibimos la informacion
        '-------------------------------------------------
        Exhibe_grid()
        ' Must follow Exhibe_grid, because it walks the DataView just bound to the grid.
        Cargar_Grid()
        Calcular_Totales()
    End Sub
    Private Sub Cargar_Grid()
        '------------------------------------------------------
        'Cargamos los datos en el grid para poder calcular los datos
        'de los totales y sumas
        '------------------------------------------------------
        For i = 0 To davPdv.Count - 1
            ' Moves the grid cursor so that CurrentRowIndex matches the loop index used to address
            ' the view.
            grdPdv.CurrentRowIndex = i

            Try
                datFec1 = davPdv(grdPdv.CurrentRowIndex)("aFecR")
            Catch ex As Exception
                ' A missing or non-date aFecR gives today at midnight, so aHorR shows 00:00.
                datFec1 = Today
            End Try

            strHorR = Format(Me.datFec1, "HH:mm")

            Try
                ' Writes the HH:mm text back into the view; if the column is missing or rejects
                ' the value, the error is ignored and the row keeps its old value.
                davPdv(grdPdv.CurrentRowIndex)("aHorR") = strHorR
            Catch ex As Exception

            End Try

        Next
    End Sub

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btnImp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Imprimir_Lista()
    End Sub
    Private Sub Imprimir_Lista()
        Dim i As Integer

        mFec = "Lista de Espera del día  " & _
        WeekdayName(Weekday(Me.dtpFec.Value.Date), False, FirstDayOfWeek.System) & _
        "  " & dtpFec.Value.ToShortDateString

        ' Steps the grid cursor through every row, ending on the last one.
        For i = 0 To davPdv.Count - 1
            grdPdv.CurrentRowIndex = i
        Next

        ' The fourth character of mVecLis selects the mode; any value other than 0 or 1 leaves
        ' modRep as it was.
        Select Case Mid(mVecLis, 4, 1)
            Case "0"
                modRep = 3 '- Grid 
            Case "1"
                modRep = 1 '- Vacio
        End Select

        ' The report form reads rows from this shared DataView, so it prints what the grid
        ' currently shows.
        modDataView = davPdv
        With New frmLis_ImpReportes
            .ShowDialog()
        End With
    End Sub

    Private Sub ImprimirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Imprimir_Lista()
    End Sub

    Private Sub Calcular_Totales()
        '----------------------------------------------
        'Calculamos todos los datos requeridos en el grid
        '----------------------------------------------
        cnnBDSum.ConnectionString = modstrcnnBDLis
        ' Without the server the queries below fail and give 0; Exhibe_grid has shown the error.
        Try
            cnnBDSum.Open()
        Catch ex As Exception
        End Try

        strFecg = Format(dtpFec.Value, "yyyyMMdd")

        strFilFec = "aFecR" + " " + "BETWEEN" + " " + _
                    PreparaStr(strFecg + " " + "00:00") + " " + "AND" + " " + _
                    PreparaStr(strFecg + " " + "23:59:59")

        strSum = "SELECT COUNT(aCve) FROM vwCdx " + _
        " WHERE " + _
        "aSta = " + PreparaStr("1") + " AND " + _
        strFilFec

        cmdSum = New SqlCommand(strSum, cnnBDSum)
        Try
            ' COUNT always returns a number, so 0 here comes only from a failed query.
            decFolios = cmdSum.ExecuteScalar
        Catch ex As Exception
            decFolios = 0
        End Try

        lblFol.Text = decFolios 'Calculamos el numero de folios
        '-----------------------------------------
        'Obtenemos el valor minimo de la columna 
        '-----------------------------------------
        strSum = "SELECT MIN(aMin) FROM vwCdx " + _
        " WHERE " + _
        "aSta = " + PreparaStr("1") + " AND " + _
        strFilFec

        cmdSum = New SqlCommand(strSum, cnnBDSum)
        Try
            decMinimo = cmdSum.ExecuteScalar
        Catch ex As Exception
            decMinimo = 0
        End Try

        lblMin.Text = decMinimo 'Calculamos el minimo de minutos
        '-----------------------------------------
        'Obtenemos el valor maximo de la columna 
        '-----------------------------------------
        strSum = "SELECT MAX(aMin) FROM vwCdx " + _
        " WHERE " + _
        "aSta = " + PreparaStr("1") + " AND " + _
        strFilFec

        cmdSum = New SqlCommand(strSum, cnnBDSum)
        Try
            decMaximo = cmdSum.ExecuteScalar
        Catch ex As Exception
            decMaximo = 0
        End Try

        lblMax.Text = decMaximo
        '-----------------------------------------
        'Obtenemos el valor total  de la columna 
        '-----------------------------------------
        strSum = "SELECT SUM(aMin) FROM vwCdx " + _
        " WHERE " + _
        "aSta = " + PreparaStr("1") + " AND " + _
        strFilFec

        cmdSum = New SqlCommand(strSum, cnnBDSum)
        Try
            decMinutos = cmdSum.ExecuteScalar
        Catch ex As Exception
            decMinutos = 0
        End Try

        Try
            ' Decimal division by zero throws, so with no folios the catch sets 0; with 3 folios
            ' and 50 minutes the result is 16.666…, shown as 16.7.
            decPromedio = decMinutos / decFolios
        Catch ex As Exception
            decPromedio = 0
        End Try

        lblPrm.Text = Format(decPromedio, "###.#")

        ' Closed and disposed after every run; the next call sets the connection string again
        ' before reopening.
        cnnBDSum.Close()
        cnnBDSum.Dispose()

    End Sub

    Private Sub ImprimirToolStripButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripButton.Click
        Imprimir_Lista()
    End Sub
End Class
