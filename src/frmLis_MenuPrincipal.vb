Imports System.Data.SqlClient
Public Class frmLis_MenuPrincipal
    Dim cnnBDLis As New SqlConnection
    Dim cnnBDAut As New SqlConnection
    Dim cnnBDCli As New SqlConnection
    Dim cnnBDFol As New SqlConnection
    Dim cnnBDSum As New SqlConnection
    '
    Dim cmdSum As New SqlCommand
    '
    Dim strSum As String
    '
    Dim dapLis As New SqlDataAdapter
    Dim cmdLis As New SqlCommand
    Dim darLis As SqlDataReader
    Dim dasLis As New DataSet
    Dim davLis As New DataView
    Dim datLis As New DataTable
    Dim strLis As String
    '
    Dim dapVersion As New SqlDataAdapter
    Dim dasVersion As New DataSet
    Dim cmdVersion As New SqlCommand
    Dim darVersion As SqlDataReader
    '
    Dim strVersion As String
    Dim strVector As String
    Dim strVectorZero As String
    Dim intVer As Integer
    Dim intKont As Integer
    Dim dapCli As New SqlDataAdapter
    Dim cmdCli As New SqlCommand
    Dim darCli As SqlDataReader
    Dim dasCli As New DataSet
    Dim davCli As New DataView
    Dim datCli As New DataTable
    Dim strCli As String
    '
    Dim dapLic As New SqlDataAdapter
    Dim cmdLic As New SqlCommand
    Dim darLic As SqlDataReader
    Dim strLic As String
    '
    Dim cmdFol As New SqlCommand
    Dim strFol As String
    '
    Dim strDatos As String
    Dim cmdDatos As New SqlCommand
    '
    Dim claLeerLicmacAdr As New claseLeerLicMacAdr
    '
    Dim InstServSierra As New dllInstServSierra.claInstServSierra
    Dim FuncCls As New EncDecMD5
    '
    Dim objStreamReader As System.IO.StreamReader
    Dim objDesencriptado As Object
    '
    Dim strSta As String
    Dim strTxt As String
    Dim strLinea As String
    Dim strHor, strFechaG As String
    Dim strHor1, strHor2 As String
    Dim strMin As String
    ''' <summary>
    ''' Separator used to split the first line of the server text file; only the first field is used
    ''' as the server name.
    ''' </summary>
    Dim strDelim As String = ","
    '
    Dim intFolio As Integer
    Dim intI As Integer
    Dim intK As Integer
    ''' <summary>
    ''' Number of Timer2 ticks to let pass between refreshes; Timer2_Tick refreshes once intK
    ''' exceeds it, so a value of 4 refreshes on every fifth tick.
    ''' </summary>
    Dim intTmr As Integer
    Dim intFol As Integer
    Dim intMinEsp As Integer
    Dim intDia As Integer
    Dim intCon As Integer
    Dim intHor As Integer
    Dim decHor1, decHor2, decDif As Decimal
    Dim bolExiste As Boolean
    Dim bolErr As Boolean
    Dim bolExisteLic As Boolean
    Dim datMaxFec As Date
    Dim datFec1, datFec2 As Date
    Dim strPath As String
    Dim strSft As String
    Dim strPF As String
    Dim strFecha As String
    Dim strLicencia As String
    Dim strClaveLicencia As String
    Dim strNombreEmpresa As String
    Dim strLicenciaSS As String
    Dim strNombreFiscalSS As String
    Dim strAutorizacionesSS As String
    Dim strLicAutPcSS As String
    Dim strStatusPruebaSS As String
    Dim strFechaPruebaSS As String
    Dim strFechaPrueba As String
    Dim strCnnBDAut As String
    Dim strTel As String
    ''' <summary>
    ''' Position of this system inside the licence strings: it selects the character in the
    ''' trial-status and authorisation strings and the 10-character slot in the trial-date string.
    ''' </summary>
    Dim intSistema As Integer = 47
    Dim intDiasPrueba As Integer
    Dim datFechaPrueba As Date
    ''' <summary>
    ''' Same system number as text, written to and matched against AutUso_Sis when the usage record
    ''' is looked up or inserted.
    ''' </summary>
    Dim strSis As String = "47"
    Dim bolexisteUso As Boolean
    Dim bolInter As Boolean
    Dim bolError As Boolean
    Dim decMinimo, decMaximo, decPromedio, decMinutos, decFolios As Decimal
    Dim strFilFec As String
    Dim strFecg As String
    Dim strVer As String
    Dim datFec As Date
    ''' <summary>
    ''' Marker file that stores the schema level already applied to BDLis; Verifica_Version compares
    ''' its content with mVer.
    ''' </summary>
    Dim strArch As String = "c:\SierraDocs\VersionLis"
    '
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        mVer = 1
        ' Load runs in a fixed order: instance check, paths, server name, connection string,
        ' parameters and grid, licences, trial, authorisation, timers, layout, schema upgrade and
        ' totals. Later steps use fields set by earlier ones, such as modstrcnnBDLis,
        ' strClaveLicencia and mLicAutPc.
        dtpFec.Value = Today.Date
        '
        'Evita que se ejecute el programa dos veces
        If Diagnostics.Process.GetProcessesByName(Diagnostics.Process.GetCurrentProcess.ProcessName).Length > 1 Then
            ' Reached when more than one process with this executable's name is running, so the
            ' second copy warns and closes before touching the database.
            Beep()
            MessageBox.Show("Este sistema ya está en ejecución...", "Lista de Espera", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End If
        '
        strPF = Environment.GetEnvironmentVariable("processor_architecture")
        ' On a 64-bit processor the program folder is looked up under the 32-bit Program Files
        ' variable, so strSft points to the installed executable on both architectures.
        If strPF = "AMD64" Then
            strPF = Environment.GetEnvironmentVariable("programfiles(x86)")
        Else
            strPF = Environment.GetEnvironmentVariable("programfiles")
        End If
        '
        InstServSierra.Instalar_ServicioSierra()
        '
        strPath = "\Sistemas SIERRA\Lista de Espera\"
        strSft = "JalviTix.Exe"
        strSft = strPF & strPath & strSft
        ' The installed executable's file version is shown in lblVersion; a missing file makes
        ' GetVersionInfo throw, and nothing here catches it.
        strVersion = System.Diagnostics.FileVersionInfo.GetVersionInfo(strSft).FileVersion
        Dim prgversion As New IO.FileInfo(strSft)
        strFecha = prgversion.LastWriteTime.ToShortDateString
        lblVersion.Text = "Versión  " & strVersion
        '
        'Leer archivo de texto con el nombre del servidor de SQL.
        strTxt = "C:\SierraDocs\Pdv\CnxLis.txt"
        ' File number 1 is shared with the version marker routines, so it must be closed before
        ' Leer_Version or Grabar_Version reuse it.
        FileOpen(1, strTxt, OpenMode.Input)
        strLinea = LineInput(1)
        '
        Dim strVector() As String
        '
        strVector = Split(strLinea, strDelim)
        Try
            modSvrSql = strVector(0)
        Catch ex As Exception
            modSvrSql = ""
        End Try
        '
        FileClose(1)
        '
        modstrBDPdv = "BDLis"
        '
        modstrcnnBDPdv = "Data Source=" & modSvrSql & ";User ID=sa;Password=" & modPswSql & ";Initial Catalog=" & modstrBDPdv & ";POOLING=FALSE"
        ' Both module connection strings get the same value, and every helper below reads
        ' modstrcnnBDLis, so this must be set before Leer_Parametros and Exhibir_Grid run.
        modstrcnnBDLis = modstrcnnBDPdv
        '
        Leer_Parametros()
        ' The grid is filled before it is styled; Exhibir_Grid also reorders the columns, which
        ' needs the bound columns to exist.
        Exhibir_Grid()
        Asignar_ParametrosDgv()
        '
        Leer_LicenciaTemporal()
        ' The second licence file's name is built from strClaveLicencia, which
        ' Leer_LicenciaTemporal has just read, so the two calls cannot swap order.
        Leer_Licencia_SSkey()
        '
        If bolExisteLic = False Then
            ' Closing here is the only licence step that stops the form; a failed temporary
            ' licence only shows a message.
            Me.Close()
            Exit Sub
        End If

        '
        'Verifica licencia
        'Sistema conectado a internet
        '
        Try
            'Conectado a internet
            strCnnBDAut = "Data Source=licserver.example,1433;User ID=sa;Password=" & modPswSql & ";Initial Catalog=BDAut"
            ' Any failure to reach the licence server lands in the empty Catch, so an offline
            ' machine skips Verificar_Uso and continues with the local licence data.
            cnnBDAut.ConnectionString = strCnnBDAut
            cnnBDAut.Open()
            Verificar_Uso()
            cnnBDAut.Close()
            cnnBDAut.Dispose()
        Catch ex As Exception
            'Error - Licencia local
        End Try
        '
        'Prueba
        '
        If Mid(strStatusPruebaSS, intSistema, 1) = "1" Then
            ' Each system owns a 10-character date slot; for system 47 the slot starts at 10 * (47
            ' - 1) + 1 = 461 and covers characters 461 to 470.
            strFechaPrueba = Mid(strFechaPruebaSS, 10 * (intSistema - 1) + 1, 10)
            ' The slot is read in day/month/year layout: characters 1-2 are the day, 4-5 the month
            ' and 7-10 the year, so "dd/MM/yyyy" text parses into DateSerial(yyyy, MM, dd).
            datFechaPrueba = DateSerial(Val(Mid(strFechaPrueba, 7, 4)), Val(Mid(strFechaPrueba, 4, 2)), Val(Mid(strFechaPrueba, 1, 2)))
            ' Days from today to the trial end: an end date five days ahead gives 5 and the
            ' "Quedan 5" warning, tomorrow gives 1 and the last-day warning, and today or any past
            ' date gives 0 or less and closes the form.
            intDiasPrueba = DateDiff(DateInterval.Day, Today, datFechaPrueba)
            If intDiasPrueba > 0 Then
                If intDiasPrueba = 1 Then
                    Beep()
                    MessageBox.Show("Hoy es el último día de prueba...", "Acceso autorizado..", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    Beep()
                    MessageBox.Show("Sistema en prueba. Quedan " & CStr(intDiasPrueba) & " días de prueba..", "Acceso autorizado...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                Beep()
                MessageBox.Show("El período de prueba terminó...", "Acceso no autorizado...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Close()
                Exit Sub
            End If
        End If

        '
        'Verifica autorizaciones (Modulos)
        '
        If Mid(strAutorizacionesSS, 47, 1) <> "1" Then
            'Sin autorización para abrir este sistema
            MessageBox.Show("Sistema no autorizado..." & Chr(13), "Acceso no autorizado...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Character 47 of the authorisation string must be "1"; any other character, including
            ' a short string, blocks this system.
            Me.Close()
            Exit Sub
        End If
        '
        modCnx = 0
        claLeerLicmacAdr.Leer_LicenciaMac()
        ' Timer1 drives the clock labels; Timer2 drives the periodic refresh, and intK is reset
        ' first so its count starts from zero.
        Timer1.Enabled = True
        intK = 0
        Timer2.Enabled = True
        '
        Dim claResize As New claseResizeForm
        ' The resize helper works on the form and then on the grid handed over through mGrdView,
        ' so mGrdView must be set before ResizeGridView.
        claResize.ResizeForm(Me, mWidht, mHeight)
        mGrdView = grdCli
        claResize.ResizeGridView()
        Me.CenterToScreen()
        '
        Dim clalogo As New claseLogoSierra
        clalogo.clase_ExhibeLogo()
        '
        Try
            ' Logo and icon failures are ignored so a missing image never stops the form from
            ' opening.
            PicLogo.Image = clalogo.clase_picLogo1c
        Catch ex As Exception
        End Try
        '
        Try
            Me.Icon = clalogo.clase_icon
        Catch ex As Exception
        End Try
        '
        Verifica_Version()
        '
        mTest = 0
        ' mTest is cleared so the WhatsApp send uses the configured subject and message unless the
        ' test button sets it.
        txtTel.Text = ""
        '
        Calcular_Totales()
        '
    End Sub
    ''' <summary>
    ''' Stopping both timers prevents a tick from touching controls or the database while the form
    ''' is being torn down.
    ''' </summary>
    Private Sub frmLis_MenuPrincipal_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timer2.Enabled = False
    End Sub
    '
    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Cierra la aplicación
        Timer1.Enabled = False
        ' Timers are stopped before closing so no refresh runs during shutdown.
        Timer2.Enabled = False
        Me.Close()
    End Sub
    '
    Private Sub Mensaje_Error()
        ' Callers set mMsg before calling, then the message dialog is shown modally with a wait
        ' cursor.
        Cursor.Current = Cursors.WaitCursor
        Dim imMsg As New frmLis_Mensaje
        imMsg.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub
    '
    Private Sub Imprimir_Folio()
        ' The report form is configured through module fields: modRep selects report 2, and the
        ' selected folio and party size are passed as text. The selection is cleared afterwards so
        ' no row looks chosen.
        modRep = 2
        mstrFol = intFol.ToString
        mstrPer = mPer.ToString
        Dim imRep As New frmLis_ImpReportes
        imRep.ShowDialog()
        '
        Try
            grdCli.SelectedRows(0).Selected = False
        Catch ex As Exception
        End Try
        '
    End Sub
    '
    Private Sub grdCli_Click(sender As Object, e As EventArgs) Handles grdCli.Click
        ' Copies the clicked row into fields used by the toolbar buttons; each cell read falls
        ' back on failure, so a click outside a row leaves intFol at 0 and the buttons refuse to
        ' act.
        Try
            intCon = grdCli.CurrentRow.Cells("Con").Value
        Catch ex As Exception
            intCon = 0
        End Try
        '
        Try
            mNomCli = grdCli.CurrentRow.Cells("Nom").Value.Trim
        Catch ex As Exception
            mNomCli = ""
        End Try
        '
        Try
            intMinEsp = grdCli.CurrentRow.Cells("Esp").Value
        Catch ex As Exception
            intMinEsp = 0
        End Try
        '
        Try
            mPer = grdCli.CurrentRow.Cells("Per").Value
        Catch ex As Exception
            mPer = 0
        End Try
        '
        Try
            intFol = grdCli.CurrentRow.Cells("Fol").Value
        Catch ex As Exception
            intFol = 0
        End Try
        '
        Try
            mTel = grdCli.CurrentRow.Cells("Tel").Value.Trim
        Catch ex As Exception
            mTel = 0
        End Try
        '
        txtTel.Text = mTel
    End Sub
    '
    Private Sub Registrar_Cli()
        'Registrar cliente
        strFol = "EXEC dbo.sp_Folio"
        ' Genera_Folio runs the stored procedure in strFol and leaves the new number in intFolio;
        ' 0 means the call failed and nothing is inserted.
        Genera_Folio()
        If intFolio = 0 Then Exit Sub
        intFol = intFolio
        strFechaG = Format(Now, "yyyyMMdd HH:mm:ss")
        ' Values are positional, so they must follow LisCdx's column order: folio, name, two
        ' copies of the current time, status "0" (waiting), party size, "0" and phone. Status "0"
        ' keeps the row visible in Exhibir_Grid.
        strCli = "INSERT INTO LisCdx VALUES (" & PreparaStr(CStr(intFolio)) & "," & PreparaStr(mNomCli) & "," & PreparaStr(strFechaG) & "," & PreparaStr(strFechaG) & "," & PreparaStr("0") & "," & PreparaStr(CStr(mPer)) & "," & PreparaStr("0") & "," & PreparaStr(mTel) & ")"
        dapCli.InsertCommand = New SqlCommand(strCli, cnnBDCli)
        strDatos = strCli
        Actualiza_datos()
        Beep()
        Exhibir_Grid()
        mNvoCli = False



    End Sub
    '
    Private Sub Genera_Folio()
        'Folio
        Try
            ' The connection string is set on every call because the same field is closed and
            ' disposed in Finally at the end of each call.
            cnnBDFol.ConnectionString = modstrcnnBDPdv
            cnnBDFol.Open()
            '
            cmdFol = New SqlCommand(strFol, cnnBDFol)
            intFolio = CInt(cmdFol.ExecuteScalar)
            '
        Catch ex As Exception
            intFolio = 0
            MessageBox.Show(ex.Message)
        Finally
            cmdFol.Dispose()
            cnnBDFol.Close()
            cnnBDFol.Dispose()
        End Try
    End Sub
    '
    Private Sub Actualizar_Nom()
        'Actualizar 
        strCli = "UPDATE LisCdx" & " SET LisCdx_Nom = " & PreparaStr(mNomCli) & " WHERE LisCdx_Con = " & PreparaStr(CStr(intCon))
        ' The update is keyed on LisCdx_Con taken from the clicked row, not on the folio number.
        dapCli.UpdateCommand = New SqlCommand(strCli, cnnBDCli)
        strDatos = strCli
        Actualiza_datos()
        Beep()
        Exhibir_Grid()
    End Sub
    '
    Private Sub Actualizar_Per()
        'Actualizar 
        strCli = "UPDATE LisCdx" & " SET LisCdx_Per = " & PreparaStr(CStr(mPer)) & " WHERE LisCdx_Con = " & PreparaStr(CStr(intCon))
        ' Writes the party size chosen in the dialog to the row identified by intCon and redraws
        ' the grid.
        dapCli.UpdateCommand = New SqlCommand(strCli, cnnBDCli)
        strDatos = strCli
        Actualiza_datos()
        Beep()
        Exhibir_Grid()
    End Sub
    '
    Private Sub Actualizar_Tel()
        'Actualizar 
        strCli = "UPDATE LisCdx" & " SET LisCdx_Tel = " & PreparaStr(mTel) & " WHERE LisCdx_Con = " & PreparaStr(CStr(intCon))
        ' Writes the phone held in mTel to the row identified by intCon and redraws the grid.
        dapCli.UpdateCommand = New SqlCommand(strCli, cnnBDCli)
        strDatos = strCli
        Actualiza_datos()
        Beep()
        Exhibir_Grid()
    End Sub
    '
    Private Sub Asignar_Mesa()
        'Actualizar
        strCli = "UPDATE LisCdx" & " SET LisCdx_Sta = " & PreparaStr("1") & " ,LisCdx_Nom = " & PreparaStr(mNomCli) & " ,LisCdx_Min = " & PreparaStr(CStr(intMinEsp)) & " WHERE LisCdx_Con = " & PreparaStr(CStr(intCon))
        ' Setting status "1" removes the row from Exhibir_Grid (which wants "0") and adds it to
        ' Calcular_Totales (which wants "1"). LisCdx_Min stores the minutes read from the grid's
        ' Esp cell at click time, and those minutes feed the daily average.
        dapCli.UpdateCommand = New SqlCommand(strCli, cnnBDCli)
        strDatos = strCli
        Actualiza_datos()
        Beep()
        Exhibir_Grid()
    End Sub
    '
    Private Sub Actualiza_datos()
        ' Runs whatever statement is in strDatos on its own connection; errors are shown and not
        ' rethrown, so callers carry on and redraw the grid even when nothing changed.
        Try
            cnnBDLis.ConnectionString = modstrcnnBDLis
            cnnBDLis.Open()
            cmdDatos = New SqlCommand(strDatos, cnnBDLis)
            cmdDatos.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmdDatos.Dispose()
            cnnBDLis.Close()
            cnnBDLis.Dispose()
        End Try
    End Sub
    '
    Private Sub Exhibir_Grid()
        ' The view is rebuilt from scratch on each call and bound through its DefaultView; only
        ' rows with status "0" are listed.
        Try
            cnnBDCli.ConnectionString = modstrcnnBDLis
            cnnBDCli.Open()
            '
            'Solo los registrados en el día actual
            datFec = Now.Date.AddDays(-1)
            ' The filter takes rows registered after yesterday at 23:59:59, which means rows
            ' registered today; run just after midnight, the previous day's waiting rows
            ' disappear.
            strFecg = Format(datFec, "yyyyMMdd")
            strFilFec = "aFecR > " & PreparaStr(strFecg & " 23:59:59")
            strCli = "SELECT * FROM vwCdx WHERE aSta = " & PreparaStr("0") & " AND " & strFilFec
            dapCli.SelectCommand = New SqlCommand(strCli, cnnBDCli)
            dasCli = New DataSet
            dapCli.Fill(dasCli, "tabCli")
            datCli = dasCli.Tables("tabCli")
            If dasCli IsNot Nothing Then
                davCli = dasCli.Tables("tabCli").DefaultView
                grdCli.DataSource = davCli
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dapCli.Dispose()
            dasCli.Dispose()
            cnnBDCli.Close()
            cnnBDCli.Dispose()
        End Try
        ' lblReg shows the row count, and Actualizar_Espera then fills the time and waiting
        ' columns that the query itself does not supply.
        lblReg.Text = davCli.Count.ToString
        Actualizar_Espera()
        Try
            ' Clears the automatic first-row selection so a stale row is not taken as chosen; the
            ' Try covers an empty grid.
            grdCli.SelectedRows(0).Selected = False
        Catch ex As Exception
        End Try
        '
        'Reordenar columnas
        Ordenar_ColumnasCdx()
    End Sub
    '
    Private Sub Ordenar_ColumnasCdx()
        ' Fixes the display order by column name; a missing column name makes this throw.
        With grdCli
            .Columns("Fol").DisplayIndex = 0
            .Columns("Per").DisplayIndex = 1
            .Columns("Hor").DisplayIndex = 2
            .Columns("Esp").DisplayIndex = 3
            .Columns("Tel").DisplayIndex = 4
            .Columns("Nom").DisplayIndex = 5

        End With
    End Sub
    '
    Private Sub Actualizar_Espera()
        ' Walks the grid rows by index up to the bound view's count, since the grid shows that
        ' same view in the same order.
        For intI = 0 To davCli.Count - 1
            Try
                ' An unreadable registration time falls back to now, which shows 0 minutes waited
                ' rather than failing the loop.
                datFec1 = grdCli.Rows(intI).Cells("FecR").Value
            Catch ex As Exception
                datFec1 = Now
            End Try
            ' Whole minutes between registration and now: a party registered at 13:05 and checked
            ' at 13:47 gets Hor "13:05" and Esp "42".
            strMin = DateDiff(DateInterval.Minute, datFec1, Now).ToString
            strHor = Format(datFec1, "HH:mm")
            Try
                grdCli.Rows(intI).Cells("Hor").Value = strHor
            Catch ex As Exception
            End Try
            Try
                grdCli.Rows(intI).Cells("Esp").Value = strMin
            Catch ex As Exception
            End Try
        Next
    End Sub
    '
    Private Function PreparaStr(ByVal strValor As String) As String
        '
        Try
            ' Turns a value into a SQL literal: a Nothing value throws on Trim and becomes "",
            ' which returns the unquoted word NULL like any blank value.
            strValor = strValor.Trim
        Catch ex As Exception
            strValor = ""
        End Try
        ' Otherwise apostrophes are doubled and the value quoted, so " O'Hara " becomes 'O''Hara'.
        If strValor.Trim = "" Then
            Return "NULL"
        End If
        'Duplica los apóstrofes
        strValor = Replace(strValor, "'", "''")
        'Agrega apóstrofes iniciales y finales
        Return ("'" & strValor.Trim & "'")
        '
    End Function
    '
    Private Sub Asignar_Nombre()
        '
        Cursor.Current = Cursors.WaitCursor
        ' The name dialog hands its result back through mNomCli and mResp, which the callers check
        ' after it closes.
        Dim imMen As New frmLis_AsignarNombre
        imMen.ShowDialog()
        Cursor.Current = Cursors.Default
        '
    End Sub
    '
    Private Sub Asignar_Personas()
        '
        Cursor.Current = Cursors.WaitCursor
        ' The party-size dialog hands its result back through mPer and mResp.
        Dim imMen As New frmLis_AsignarPersonas
        imMen.ShowDialog()
        Cursor.Current = Cursors.Default
        '
    End Sub
    '
    Private Sub Leer_Parametros()
        ' Fields are preset before the query so they keep known values if the connection or the
        ' query fails.
        Try
            '
            mEmp = ""
            mNomImp = ""
            mExhRep = "0"
            bolExiste = False
            cnnBDLis.ConnectionString = modstrcnnBDLis
            cnnBDLis.Open()
            'Para mostrar en el presente sistema.
            strLis = "SELECT * FROM LisPrm WHERE LisPrm_Cve = " & PreparaStr("0001")
            cmdLis = New SqlCommand(strLis, cnnBDLis)
            dapLis.SelectCommand = New SqlCommand(strLis, cnnBDLis)
            darLis = cmdLis.ExecuteReader
            ' Only the first row with key "0001" is read; columns are taken by ordinal, and each
            ' one that is NULL or unreadable falls back to its default.
            If darLis.HasRows Then
                If darLis.Read = True Then
                    Try
                        mEmp = darLis.GetString(1).Trim
                    Catch ex As Exception
                        mEmp = "EMPRESA DEMO"
                    End Try
                    Try
                        ' mVecLis is a string of option flags read by position; the default is
                        ' fifty "0" characters, so every option reads as "0".
                        mVecLis = darLis.GetString(2).Trim
                    Catch ex As Exception
                        mVecLis = StrDup(50, "0")
                    End Try
                    ' The first flag becomes mExhRep; the second gates printing after registration
                    ' and the third gates the print button.
                    mExhRep = Mid(mVecLis, 1, 1)
                    Try
                        mNomImp = darLis.GetString(3).Trim
                    Catch ex As Exception
                        mNomImp = ""
                    End Try
                    Try
                        mAsunto = darLis.GetString(5).Trim
                    Catch ex As Exception
                        mAsunto = "Su mesa está lista."
                    End Try
                    Try
                        mMensaje = darLis.GetString(6).Trim
                    Catch ex As Exception
                        mMensaje = "Agradecemos su visita."
                    End Try
                    Try
                        mCveLoc = darLis.GetString(7).Trim
                    Catch ex As Exception
                        mCveLoc = "521686"
                    End Try
                    Try
                        mPsw = darLis.GetString(8).Trim
                    Catch ex As Exception
                        mPsw = "123"
                    End Try
                    bolExiste = True
                End If
            End If
            '
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cmdLis.Dispose()
            dapLis.Dispose()
            If darLis IsNot Nothing Then darLis.Close()
            cnnBDLis.Close()
            cnnBDLis.Dispose()
        End Try

    End Sub
    '
    Private Sub Proceso_Borrado()
        'Borra clientes que ya salieron
        cnnBDLis.ConnectionString = modstrcnnBDLis
        ' Both statements go through Actualiza_datos2, which uses cnnBDLis without opening it, so
        ' the connection is opened here first and closed only after both have run.
        cnnBDLis.Open()
        ' Removes every row still marked waiting (status "0").
        strLis = "DELETE LisCdx WHERE LisCdx_Sta = " & PreparaStr("0")
        dapLis.UpdateCommand = New SqlCommand(strLis, cnnBDLis)
        strDatos = strLis
        Actualiza_datos2()
        'Cancela el folio
        strLis = "UPDATE LisPrm SET LisPrm_Fol = " & PreparaStr("0")
        ' Resets the LisPrm_Fol field to "0" in every LisPrm row, since the update has no WHERE
        ' clause.
        dapLis.UpdateCommand = New SqlCommand(strLis, cnnBDLis)
        strDatos = strLis
        Actualiza_datos2()
        cnnBDLis.Close()
        cnnBDLis.Dispose()
        Beep()
        Exhibir_Grid()
    End Sub
    '
    Private Sub Borrar_Tabla()
        ' Runs the statement already in strLis on cnnBDLis, which the caller must have opened;
        ' Actualiza_datos2 reports its own errors.
        Try
            dapLis.DeleteCommand = New SqlCommand(strLis, cnnBDLis)
            strDatos = strLis
            Actualiza_datos2()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Status", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dapLis.Dispose()
        End Try
    End Sub
    '
    Private Sub Actualiza_datos2()
        ' Unlike Actualiza_datos, this neither opens nor closes the connection, so several
        ' statements can share one open cnnBDLis.
        Try
            cmdDatos = New SqlCommand(strDatos, cnnBDLis)
            cmdDatos.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("Error al actualizar datos:" & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try
    End Sub
    '
    Private Sub Asignar_ParametrosDgv()
        ' Alternating row colours, whole-row selection and locked sizing; rows cannot be added
        ' from the grid, only through the toolbar.
        Dim dgvAlt As New DataGridViewCellStyle
        dgvAlt.BackColor = Color.WhiteSmoke
        grdCli.AlternatingRowsDefaultCellStyle = dgvAlt
        grdCli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        grdCli.RowHeadersVisible = False
        grdCli.ColumnHeadersVisible = True
        grdCli.BorderStyle = BorderStyle.Fixed3D
        ' lock the user from changing columns and rows
        grdCli.AllowUserToResizeColumns = False
        grdCli.AllowUserToResizeRows = False
        grdCli.AllowUserToAddRows = False
    End Sub
    '
    Private Sub Leer_LicenciaTemporal()
        '
        strLicencia = Mid(CurDir, 1, 2) & "\WinLic\" & "SS" & "000000" & ".key"
        '
        Try
            ' The path takes the drive of the current directory (its first two characters) and
            ' reads only the first line of the key file, which DecryptPassword turns into plain
            ' text.
            objStreamReader = New System.IO.StreamReader(strLicencia)
            strLinea = objStreamReader.ReadLine
            objDesencriptado = FuncCls.DecryptPassword(strLinea)
            strLinea = objDesencriptado.ToString
            ' Characters 1-6 hold the licence key used in the second file name and in the AutUso
            ' queries; characters 7-86 hold the company name.
            strClaveLicencia = Mid(strLinea, 1, 6).Trim
            strNombreEmpresa = Mid(strLinea, 7, 80).Trim
            objStreamReader.Close()
        Catch ex As Exception
            If objStreamReader IsNot Nothing Then objStreamReader.Close()
            MessageBox.Show(ex.Message.ToString & Chr(13) & "Licencia temporal.", "Acceso no autorizado...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the main licence line by fixed positions and sets bolExisteLic, which Form_Load checks
    ''' before anything else uses these fields.
    ''' </summary>
    Private Sub Leer_Licencia_SSkey()
        strLicencia = Mid(CurDir, 1, 2) & "\SierraLics\" & "SS" & strClaveLicencia & ".key"
        '
        Try
            objStreamReader = New System.IO.StreamReader(strLicencia)
            strLinea = objStreamReader.ReadLine
            objDesencriptado = FuncCls.DecryptPassword(strLinea)
            strLinea = objDesencriptado.ToString

            ' Layout of the decrypted line: 1-6 licence, 7-86 fiscal name, 103-152 authorisation
            ' flags, 153-202 trial flags, 203-702 ten-character trial dates, and 710-715 the PC
            ' licence kept in mLicAutPc.
            strLicenciaSS = Mid(strLinea, 1, 6).Trim
            strNombreFiscalSS = Mid(strLinea, 7, 80).Trim
            strAutorizacionesSS = Mid(strLinea, 103, 50).Trim
            mLicAutPc = Mid(strLinea, 710, 6).Trim
            strStatusPruebaSS = Mid(strLinea, 153, 50).Trim
            strFechaPruebaSS = Mid(strLinea, 203, 500).Trim

            objStreamReader.Close()
            ' Set only after every field has been read, so any exception on the way leaves the
            ' licence marked missing.
            bolExisteLic = True
        Catch ex As Exception
            bolExisteLic = False
            MessageBox.Show(ex.Message.ToString, "Acceso no autorizado...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    '
    Private Sub Verificar_Uso()
        'Autorizaciones
        bolexisteUso = False
        '
        Try
            ' Looks for the usage record of this licence, this PC and this system; cnnBDAut must
            ' already be open, as Form_Load opens it before calling.
            strLic = "SELECT * FROM AutUso" _
            & " WHERE AutUso_LicSie = " & PreparaStr(strClaveLicencia) _
            & " AND AutUso_LicPc = " & PreparaStr(mLicAutPc) _
            & " AND AutUso_Sis = " & PreparaStr(strSis)
            cmdLic = New SqlCommand(strLic, cnnBDAut)
            dapLic.SelectCommand = New SqlCommand(strLic, cnnBDAut)
            darLic = cmdLic.ExecuteReader
            If darLic.HasRows Then
                If darLic.Read = True Then
                    bolexisteUso = True
                End If
            End If
        Catch ex As Exception
            '
        Finally
            cmdLic.Dispose()
            dapLic.Dispose()
            darLic.Close()
        End Try
        '
        Select Case bolexisteUso
            ' An existing record gets its timestamp refreshed; otherwise a new record is inserted
            ' with the same three keys and the current time. Errors in either branch are ignored.
            Case True
                Try
                    strLic = "UPDATE AutUso SET AutUso_Fec = " & PreparaStr(Format(Now, "yyyyMMdd HH:mm:ss").ToString) _
                    & " WHERE AutUso_LicSie = " & PreparaStr(strClaveLicencia) _
                    & " AND AutUso_LicPc = " & PreparaStr(mLicAutPc) _
                    & " AND AutUso_Sis = " & PreparaStr(strSis)
                    dapLic.UpdateCommand = New SqlCommand(strLic, cnnBDAut)
                    cmdLic = New SqlCommand(strLic, cnnBDAut)
                    cmdLic.ExecuteNonQuery()
                Catch ex As Exception
                    dapLic.Dispose()
                End Try
            Case Else
                Try
                    ' Values are positional: licence, PC licence, system and timestamp in
                    ' "yyyyMMdd HH:mm:ss" form.
                    strLic = "INSERT INTO AutUso VALUES (" & PreparaStr(strClaveLicencia) & "," & PreparaStr(mLicAutPc) & "," & PreparaStr(strSis) & "," & PreparaStr(Format(Now, "yyyyMMdd HH:mm:ss").ToString) & ")"
                    dapLic.InsertCommand = New SqlCommand(strLic, cnnBDAut)
                    cmdLic = New SqlCommand(strLic, cnnBDAut)
                    cmdLic.ExecuteNonQuery()
                Catch ex As Exception
                Finally
                    dapLic.Dispose()
                End Try
        End Select
        '
    End Sub
    '
    Private Sub Enviar_WhatsApp()
        ' bolInter becomes True only after the send call returns without an exception.
        Dim numDst, Asu, mns, numRtn, Patharch As String
        Dim rres As dllMensajeria.RespuestaEnvio
        bolInter = False

        numDst = mTel
        ' mTest 0 sends the subject and message configured in LisPrm, and 1 sends fixed test text.
        Select Case mTest
            Case 0
                Asu = mAsunto
                mns = mMensaje
            Case 1
                Asu = "Envío de prueba."
                mns = "Mensaje de prueba."
        End Select
        numRtn = "+5210000000000"
        Patharch = ""
        '
        Try
            ' Any exception from the messaging library is shown and the form stays open.
            rres = dllMensajeria.Mensajes.EnviarWhatsapp(numDst, Asu, mns, numRtn, Patharch)
            bolInter = True
        Catch ex As Exception
            MessageBox.Show("Error inesperado: " & ex.Message,
                        "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    '
    Private Sub Asignar_Telefono()
        ' The phone dialog leaves its result in mTel, which is copied back into the text box.
        Dim imMen As New frmLis_AsignarTelefono
        imMen.ShowDialog()
        txtTel.Text = mTel
    End Sub
    '
    Private Sub Verifica_Version()
        '
        Leer_Version()
        '
        If mVer <> strVer Then
            ' Runs only when the stored level differs from mVer. Each statement uses its own
            ' connection, and a failure only beeps, so later statements still run. Re-running on a
            ' database that already has these columns is harmless: the duplicate ALTERs just fail.
            strVersion = "ALTER TABLE LisCdx ADD LisCdx_Tel char(20)"
            Actualiza_BDLis()
            strVersion = "ALTER TABLE LisPrm ADD LisPrm_Asu char(100)"
            Actualiza_BDLis()
            strVersion = "ALTER TABLE LisPrm ADD LisPrm_Msg char(100)"
            Actualiza_BDLis()
            strVersion = "ALTER TABLE LisPrm ADD LisPrm_CveLoc char(20)"
            Actualiza_BDLis()
            strVersion = "ALTER TABLE LisPrm ADD LisPrm_Psw char(10)"
            Actualiza_BDLis()
            strVersion = "DROP VIEW vwCdx"
            Actualiza_BDLis()
            strVersion = "CREATE VIEW vwCdx AS SELECT LisCdx_Con AS aCon, LisCdx_Cve AS aCve, '-' AS aHorR, '-' AS aMinE, LisCdx_Nom AS aNom, LisCdx_Sta AS aSta, LisCdx_FecR AS aFecR, LisCdx_FecA AS aFecA, LisCdx_Per AS aPer, LisCdx_Min AS aMin, LisCdx_Tel AS aTel FROM LisCdx"
            Actualiza_BDLis()
            '
            Grabar_Version()
        End If
        '
    End Sub
    '
    Private Sub Leer_Version()
        '
        Try
            ' A missing or unreadable marker file gives an empty level, which differs from mVer
            ' and makes Verifica_Version apply every change.
            FileOpen(1, strArch, OpenMode.Input)
            strVer = LineInput(1)
        Catch ex As Exception
            'Ocurrió un error, indica que es primera vez.
            strVer = ""
        End Try
        FileClose(1)
        '
    End Sub
    '
    Private Sub Grabar_Version()
        '
        Try
            ' Deletes the old marker, ignoring a missing file, then writes mVer followed by a line
            ' break so Leer_Version can read it back with LineInput.
            Kill(strArch)
        Catch ex As Exception

        End Try
        '
        FileOpen(1, strArch, OpenMode.Output)
        '
        Try
            Print(1, mVer)
        Catch ex As Exception

        End Try
        '
        PrintLine(1)
        FileClose(1)
        '
    End Sub
    '
    Private Sub Actualiza_BDLis()
        ' Runs the statement in strVersion and records the outcome in bolError instead of raising.
        Try
            cnnBDLis.ConnectionString = modstrcnnBDLis
            cnnBDLis.Open()
            cmdVersion = New SqlCommand(strVersion, cnnBDLis)
            dapVersion.InsertCommand = New SqlCommand(strVersion, cnnBDLis)
            cmdVersion.ExecuteNonQuery()
            bolError = False
        Catch ex As Exception
            Beep()
            bolError = True
        Finally
            dapVersion.Dispose()
            cmdVersion.Dispose()
            cnnBDLis.Close()
            cnnBDLis.Dispose()
        End Try
    End Sub
    '
    Private Sub Calcular_Totales()
        ' Counts today's seated or cancelled rows (status "1") and averages the minutes stored by
        ' Asignar_Mesa.
        cnnBDSum.ConnectionString = modstrcnnBDLis
        ' Without the server the queries below fail, so the average is blank until the next refresh.
        Try
            cnnBDSum.Open()
        Catch ex As Exception
        End Try
        ' The date picker is reset to today first, so the totals always describe the current day.
        dtpFec.Value = Today.Date
        strFecg = Format(dtpFec.Value, "yyyyMMdd")
        ' Covers the whole day, from "yyyyMMdd 00:00" up to 23:59:59.
        strFilFec = "aFecR BETWEEN " & PreparaStr(strFecg & " 00:00") & " AND " & PreparaStr(strFecg & " 23:59:59")
        'Cantidad de folios
        strSum = "SELECT COUNT(aCve) FROM vwCdx " & " WHERE aSta = " & PreparaStr("1") & " AND " & strFilFec
        cmdSum = New SqlCommand(strSum, cnnBDSum)
        Try
            ' A failed query leaves 0 folios.
            decFolios = CDec(cmdSum.ExecuteScalar)
        Catch ex As Exception
            decFolios = 0
        End Try
        'Total de minutos
        strSum = "SELECT SUM(aMin) FROM vwCdx " & " WHERE aSta = " & PreparaStr("1") & " AND " & strFilFec
        cmdSum = New SqlCommand(strSum, cnnBDSum)
        Try
            ' SUM returns NULL when no row matches, which CDec cannot convert, so it becomes 0.
            decMinutos = CDec(cmdSum.ExecuteScalar)
        Catch ex As Exception
            decMinutos = 0
        End Try
        'Promedio
        Try
            ' Decimal division by zero throws, so a day with no folios shows an average of 0; for
            ' example 90 minutes over 4 folios gives 22.5.
            decPromedio = decMinutos / decFolios
        Catch ex As Exception
            decPromedio = 0
        End Try
        ' The "###.#" format keeps one decimal, so 22.5 is shown as "22.5".
        lblPrm.Text = Format(decPromedio, "###.#")
        cnnBDSum.Close()
        cnnBDSum.Dispose()
    End Sub
    '
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Refreshes the clock and date labels on every tick.
        lblHora.Text = TimeOfDay.ToLongTimeString
        lblFecha.Text = Now.Date.ToShortDateString
    End Sub
    '
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        intK = intK + 1
        ' Only the waiting minutes are recomputed here, not the list itself; new rows appear only
        ' when an action calls Exhibir_Grid.
        If intK > intTmr Then
            Actualizar_Espera()
            Calcular_Totales()
            intK = 0
        End If
    End Sub
    '
    Private Sub PicLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicLogo.Click
        Dim strCve As String
        Dim imPar As JalviTix.frmLis_ManParametros
        Beep()
        '
        strCve = InputBox("Ingresar contraseña.", "Clave de acceso...")
        ' The typed text is compared with mPsw read from LisPrm; a cancelled input box returns an
        ' empty string and is refused unless mPsw is empty.
        If strCve <> mPsw Then
            Beep()
            MessageBox.Show("Contraseña inválida", "No autorizado...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Cursor.Current = Cursors.WaitCursor
            imPar = New JalviTix.frmLis_ManParametros
            imPar.ShowDialog()
            Cursor.Current = Cursors.Default
        End If

    End Sub
    '
    Private Sub RegistrarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrarToolStripButton.Click
        ' Registration is a chain of three dialogs; mResp = 1 after any of them stops the chain
        ' before anything is written.
        mNvoCli = True
        mNomCli = ""
        intFol = 0
        mPer = 0
        '
        Asignar_Nombre()
        '
        If mResp = 1 Then
            Exit Sub
        End If
        '
        Asignar_Personas()
        If mResp = 1 Then
            Exit Sub
        End If
        '
        Asignar_Telefono()
        If mResp = 1 Then
            Exit Sub
        End If
        '
        Registrar_Cli()
        '
        If Mid(mVecLis, 2, 1) = True Then
            ' Prints the new folio when the second option flag of mVecLis allows it; intFol is set
            ' by Registrar_Cli.
            Imprimir_Folio()
        End If
        intFol = 0
        '
    End Sub
    '
    Private Sub AsignarMesasToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsignarMesasToolStripButton.Click
        '
        If intFol > 0 Then
            ' Both answers mark the row as status "1"; a "No" answer also prefixes the name with
            ' "Cancelado - ", so cancelled parties still count in the daily totals. Any other
            ' mResp changes nothing.
            Cursor.Current = Cursors.WaitCursor
            Dim imAsi As New frmLis_Asignar
            imAsi.ShowDialog()
            '
            Cursor.Current = Cursors.Default
            Select Case mResp
                Case 0 'No
                    'Cancela el cliente
                    mNomCli = "Cancelado - " & mNomCli
                    Asignar_Mesa()
                    intFol = 0
                Case 1 'Sí
                    'Asigna la mesa
                    Asignar_Mesa()
                    intFol = 0
            End Select
        Else
            mMsg = "Debe seleccionar un folio"
            Mensaje_Error()
        End If
        '
    End Sub
    '
    Private Sub ModificarNomToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarNomToolStripButton.Click
        ' A blank name after the dialog means nothing was entered, and the row is not updated.
        If intFol > 0 Then
            mNvoCli = False
            Asignar_Nombre()
            If mNomCli <> "" Then
                Actualizar_Nom()
                intFol = 0
            End If
        Else
            mMsg = "Debe seleccionar un folio"
            Mensaje_Error()
        End If
    End Sub
    '
    Private Sub ModificarPerToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarPerToolStripButton.Click
        '
        If intFol > 0 Then
            ' A party size of 0 after the dialog is treated as no change.
            mNvoCli = False
            Asignar_Personas()
            If mPer <> 0 Then
                Actualizar_Per()
                intFol = 0
            End If
        Else
            mMsg = "Debe seleccionar un folio"
            Mensaje_Error()
        End If
        '
    End Sub
    '
    Private Sub ModificarTelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarTelToolStripButton.Click
        '
        If intFol > 0 Then
            mNvoCli = False
            Asignar_Telefono()
            ' The text "0" is treated as no change.
            If mTel <> "0" Then
                Actualizar_Tel()
                intFol = 0
            End If
        Else
            mMsg = "Debe seleccionar un folio"
            Mensaje_Error()
        End If
        '
    End Sub
    '
    Private Sub ImprimirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripButton.Click
        ' Printing is allowed when the third option flag is anything but "1"; "1" blocks it.
        If Mid(mVecLis, 3, 1) <> "1" Then
            'Está autorizada la opción
            If intFol > 0 Then
                Imprimir_Folio()
                intFol = 0
            Else
                mMsg = "Debe seleccionar un folio"
                Mensaje_Error()
            End If
        Else
            'No está autorizada la opción
            mMsg = "Opción no autorizada"
            Mensaje_Error()
        End If
    End Sub
    '
    Private Sub ListaDeEsperaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaDeEsperaToolStripButton.Click
        ' The consultation form is disposed as soon as it closes.
        Cursor.Current = Cursors.WaitCursor
        Dim imConsulta As New frmLis_ConLisEsp
        imConsulta.ShowDialog()
        imConsulta.Dispose()
        Cursor.Current = Cursors.Default
    End Sub
    '
    Private Sub WhatsAppToolStripButton1_Click(sender As Object, e As EventArgs) Handles WhatsAppToolStripButton1.Click
        mTest = 0
        If txtTel.Text <> "" Then
            ' The number typed without a sign gets a leading "+" before being handed to the
            ' messaging call.
            mTel = "+" & txtTel.Text
            Enviar_WhatsApp()
        Else
            mMsg = "Debe ingresar un teléfono"
            Mensaje_Error()
        End If
        '
    End Sub
    '
    Private Sub WhatsAppPruebaToolStripButton1_Click(sender As Object, e As EventArgs) Handles WhatsAppPruebaToolStripButton1.Click
        mTest = 1
        If txtTel.Text <> "" Then
            mTel = "+" & txtTel.Text
            Enviar_WhatsApp()
        Else
            mMsg = "Debe ingresar un teléfono"
            Mensaje_Error()
        End If
        ' mTest is cleared again so a later regular send does not reuse the test text.
        mTest = 0
    End Sub
    '
    Private Sub btnLimpiar_Click(sender As Object, e As EventArgs) Handles btnLimpiar.Click
        ' Only the text box is cleared; mTel keeps its last value until the next send or row
        ' click.
        txtTel.Text = ""
    End Sub
    '
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' An empty phone box gets the local prefix from mCveLoc, and the caret moves to its end so
        ' the rest of the number can be typed.
        If txtTel.Text = "" Then
            txtTel.Text = mCveLoc
            Cursor_AlFinal()
        End If
    End Sub
    '
    Private Sub Cursor_AlFinal()
        txtTel.Focus()
        txtTel.DeselectAll()
        ' After DeselectAll the selection length is 0, so the caret lands at the text length: with
        ' six characters it sits at index 6, after the last one.
        txtTel.SelectionStart = txtTel.SelectionLength + txtTel.Text.Length
    End Sub
    '
End Class
