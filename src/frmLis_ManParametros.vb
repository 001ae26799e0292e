' Keeps the single parameter row keyed '0001' of table LisPrm in step with this form and with
' module-level variables such as mEmp, mVecLis and mPsw that other code reads. On load,
' Leer_Parametros fills those variables from the database and Exhibe_parametros copies them into
' text boxes, and into check boxes taken from the first four characters of mVecLis. Saving runs
' the reverse path through Grabar_parametros, which builds a parameterized UPDATE that
' Actualiza_datos runs. Two purge actions, each behind a password built from mPsw plus today's
' date, count rows in view vwCdx, ask for confirmation, delete from table LisCdx and append a line
' to a log file.
Imports System.Data.SqlClient
Imports System.IO


Public Class frmLis_ManParametros
    Private cnnBDPdv As New SqlConnection
    Private cnnBDTab As New SqlConnection
    Private cnnBDLis As New SqlConnection
    Private dapPdv As New SqlDataAdapter
    Private cmdPdv As New SqlCommand
    Private darPdv As SqlDataReader
    Private dasPdv As New DataSet
    Private davPdv As New DataView
    Private datPdv As New DataTable
    Private strPdv As String
    Private dapLis As New SqlDataAdapter
    Private cmdLis As New SqlCommand
    Private darLis As SqlDataReader
    Private dasLis As New DataSet
    Private davLis As New DataView
    Private datLis As New DataTable
    Private strLis As String

    Private dapTab As New SqlDataAdapter
    Private cmdTab As New SqlCommand
    Private darTab As SqlDataReader
    Private dasTab As New DataSet
    Private davTab As New DataView
    Private datTab As New DataTable
    Private strTab As String

    Private strPrm As String
    Private cmdDatos As New SqlCommand
    Private darDatos As SqlDataReader
    Private strDatos As String
    ''' <summary>
    ''' Set to True by Leer_Parametros only when the '0001' row was found and read.
    ''' </summary>
    Private bolExiste As Boolean
    Private bolExisteTab As Boolean
    Private bolCamSeg As Boolean
    ''' <summary>
    ''' Set by Actualiza_datos2; the purge handlers read it to skip logging and the success message
    ''' when the DELETE failed.
    ''' </summary>
    Private bolError As Boolean
    Private strPf As String
    Private strMsg As String
    Private strVecSeg As String
    Private strCveTab As String
    Private strTabPagA As String
    Private strNotA As String
    Private strArchivo As String
    Private strFilFec As String
    Private strFecg As String
    Private decTc As Decimal
    Private decTcA As Decimal
    Private decNum As Decimal
    Private Respuesta As Object
    Private datFec As Date
    Private strMsgLog As String
    Private strDirSie As String = "\Empresa Demo"
    Private strDirRep As String = "\PuntoDeVenta\Reps"

    Private Sub frmPdv_ManParametros_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' In a 64-bit process this variable reads "AMD64", so the x86 Program Files folder is
        ' chosen instead.
        strPf = Environment.GetEnvironmentVariable("processor_architecture")

        If strPf = "AMD64" Then
            'AMD64  X86 en maquinas de 64 bits
            strPf = Environment.GetEnvironmentVariable("programfiles(x86)")
        Else
            'X86 en maquinas de 32 bits
            strPf = Environment.GetEnvironmentVariable("programfiles")
        End If

        ' Reading must come first, because Exhibe_parametros only copies the module variables that
        ' Leer_Parametros has just filled.
        Leer_Parametros()
        Exhibe_parametros()


        Dim claResize As New claseResizeForm
        claResize.ResizeForm(Me, mWidht, mHeight)

        CenterToScreen()


        Dim miLogoSierra1c As New claseLogoSierra
        miLogoSierra1c.clase_ExhibeLogo()
        ' Each logo assignment has its own Try, so a missing image or icon leaves the default in
        ' place and does not stop the form from loading.
        Try
            PicLogo.Image = miLogoSierra1c.clase_picLogo1c
        Catch ex As Exception
        End Try
        Try
            Me.Icon = miLogoSierra1c.clase_icon
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Resets the shared values first, so that if the row is missing or the query fails, mEmp and
    ''' mNomImp stay empty and the "show" flag stays "0".
    ''' </summary>
    Private Sub Leer_Parametros()
        Try
            mEmp = ""
            mNomImp = ""
            mExhRep = "0"

            bolExiste = False
            'lee datos
            cnnBDPdv.ConnectionString = modstrcnnBDPdv
            cnnBDPdv.Open()

            ' PreparaStr quotes the key, so the filter reads LisPrm_Cve = '0001'.
            strPdv = "SELECT * FROM LisPrm WHERE LisPrm_Cve = " + PreparaStr("0001")
            cmdPdv = New SqlCommand(strPdv, cnnBDPdv)
            dapPdv.SelectCommand = New SqlCommand(strPdv, cnnBDPdv)
            darPdv = cmdPdv.ExecuteReader
            ' Columns are read by position: 1 company, 2 flag vector, 3 printer name, 5 subject, 6
            ' message, 7 location key, 8 password; position 4 is not read here.
            If darPdv.HasRows Then
                If darPdv.Read Then
                    ' GetString throws on a NULL column, so each field sits in its own Try and
                    ' falls back to a fixed default without affecting the fields that follow.
                    Try
                        mEmp = darPdv.GetString(1).Trim
                    Catch ex As Exception
                        mEmp = "EMPRESA DEMO"
                    End Try

                    Try
                        mVecLis = darPdv.GetString(2).Trim
                    Catch ex As Exception
                        ' The fallback is 250 characters of "0", so every flag reads as off and
                        ' later Mid calls on positions 1 to 4 have characters to work with.
                        mVecLis = StrDup(250, "0")
                    End Try
                    ' Character 1 of the vector is the "show" flag, which is also kept separately
                    ' in mExhRep.
                    mExhRep = Mid(mVecLis, 1, 1)

                    Try
                        mNomImp = darPdv.GetString(3).Trim
                    Catch ex As Exception
                        mNomImp = ""
                    End Try
                    Try
                        mAsunto = darPdv.GetString(5).Trim
                    Catch ex As Exception
                        mAsunto = "Su mesa está lista."
                    End Try
                    Try
                        mMensaje = darPdv.GetString(6).Trim
                    Catch ex As Exception
                        mMensaje = "Agradecemos su visita."
                    End Try
                    Try
                        mCveLoc = darPdv.GetString(7).Trim
                    Catch ex As Exception
                        mCveLoc = "521686"
                    End Try

                    Try
                        mPsw = darPdv.GetString(8).Trim
                    Catch ex As Exception
                        mPsw = "123"
                    End Try

                    bolExiste = True
                End If
            End If
            ' Exit Sub still runs the Finally block, so the reader and connection are closed on
            ' both the success and error paths.
            Exit Sub

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cmdPdv.Dispose()
            dapPdv.Dispose()
            If darPdv IsNot Nothing Then
                darPdv.Close()
            End If
            cnnBDPdv.Close()
            cnnBDPdv.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Each Select only handles "0" and "1", so any other character, or a vector shorter than that
    ''' position (Mid then returns ""), leaves the check box in its designer state.
    ''' </summary>
    Private Sub Exhibe_parametros()

        txtEmp.Text = mEmp
        txtRuta.Text = mNomImp
        txtAsunto.Text = mAsunto
        txtMensaje.Text = mMensaje
        txtCveLoc.Text = mCveLoc
        txtPsw.Text = mPsw

        Select Case mExhRep
            Case "0"
                chkExhNot.Checked = False
            Case "1"
                chkExhNot.Checked = True
        End Select

        Select Case Mid(mVecLis, 2, 1)
            Case "0"
                chkImpFol.Checked = False
            Case "1"
                chkImpFol.Checked = True
        End Select

        Select Case Mid(mVecLis, 3, 1)
            Case "0"
                chkNoImp.Checked = False
            Case "1"
                chkNoImp.Checked = True
        End Select

        Select Case Mid(mVecLis, 4, 1)
            Case "0"
                chkTipImp.Checked = False
            Case "1"
                chkTipImp.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Copies the form back into the module variables, rebuilds the flag vector and writes the
    ''' whole row in one UPDATE.
    ''' </summary>
    Private Sub Grabar_parametros()
        Try
            mEmp = txtEmp.Text.Trim
        Catch ex As Exception
            mEmp = ""
        End Try
        Try
            mNomImp = txtRuta.Text.Trim
        Catch ex As Exception
        End Try

        ' The Mid statement overwrites one character in place without changing the length, so
        ' mVecLis must already hold at least four characters, as Leer_Parametros ensures;
        ' characters 5 onward are written back unchanged.
        Select Case chkExhNot.Checked
            Case False
                Mid(mVecLis, 1, 1) = "0"
                mExhRep = "0"
            Case True
                Mid(mVecLis, 1, 1) = "1"
                mExhRep = "1"
        End Select
        Select Case chkImpFol.Checked
            Case False
                Mid(mVecLis, 2, 1) = "0"
            Case True
                Mid(mVecLis, 2, 1) = "1"
        End Select
        Select Case chkNoImp.Checked
            Case False
                Mid(mVecLis, 3, 1) = "0"
            Case True
                Mid(mVecLis, 3, 1) = "1"
        End Select

        Select Case chkTipImp.Checked
            Case False
                Mid(mVecLis, 4, 1) = "0"
            Case True
                Mid(mVecLis, 4, 1) = "1"
        End Select

        Try
            mAsunto = txtAsunto.Text.Trim
        Catch ex As Exception
            mAsunto = "Su mesa está lista."
        End Try

        Try
            mMensaje = txtMensaje.Text.Trim
        Catch ex As Exception
            mMensaje = "Agradecemos su visita."
        End Try

        Try
            mCveLoc = txtCveLoc.Text.Trim
        Catch ex As Exception
            mCveLoc = "521686"
        End Try

        Try
            mPsw = txtPsw.Text.Trim
        Catch ex As Exception
            mCveLoc = "123"
        End Try


        Try

            ' Values go in as SqlParameters; ValorSql turns blank text into DBNull, so clearing a
            ' box stores NULL, and the next load then falls back to that field's default.
            Dim prmDatos As SqlParameter() = New SqlParameter() { _
                New SqlParameter("@Emp", ValorSql(mEmp)), _
                New SqlParameter("@Vec", ValorSql(mVecLis)), _
                New SqlParameter("@NomImp", ValorSql(mNomImp)), _
                New SqlParameter("@Asu", ValorSql(mAsunto)), _
                New SqlParameter("@Msg", ValorSql(mMensaje)), _
                New SqlParameter("@CveLoc", ValorSql(mCveLoc)), _
                New SqlParameter("@Psw", ValorSql(mPsw))}

            strPrm = "UPDATE LisPrm SET " + _
            "LisPrm_Emp = @Emp ," + _
            "LisPrm_Vec = @Vec ," + _
            "LisPrm_NomImp = @NomImp ," + _
            "LisPrm_Asu = @Asu ," + _
            "LisPrm_Msg = @Msg ," + _
            "LisPrm_CveLoc = @CveLoc ," + _
            "LisPrm_Psw = @Psw " + _
            "WHERE LisPrm_Cve = " + PreparaStr("0001")

            dapPdv.UpdateCommand = New SqlCommand(strPrm, cnnBDPdv)
            ' Actualiza_datos reads the statement from the shared strDatos field, so it must be
            ' set just before the call.
            strDatos = strPrm
            Actualiza_datos(prmDatos)

            Beep()

            Exit Sub

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Status", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dapPdv.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Opens cnnBDPdv from modstrcnnBDPdv, runs strDatos with the optional parameters, and always
    ''' disposes the command and closes the connection; errors are shown in a message box and are
    ''' not rethrown.
    ''' </summary>
    Private Sub Actualiza_datos(Optional ByVal parametros As SqlParameter() = Nothing)
        Try
            ' The connection string is set again before each Open.
            cnnBDPdv.ConnectionString = modstrcnnBDPdv
            cnnBDPdv.Open()
            cmdDatos = New SqlCommand(strDatos, cnnBDPdv)
            If parametros IsNot Nothing Then
                cmdDatos.Parameters.AddRange(parametros)
            End If
            cmdDatos.ExecuteNonQuery()

        Catch ex As Exception
            MessageBox.Show("Error al actualizar datos:" & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            cmdDatos.Dispose()
            cnnBDPdv.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a quoted SQL literal: blank or whitespace input gives the bare word NULL, and single
    ''' quotes are doubled, so "O'Neil " becomes 'O''Neil'.
    ''' </summary>
    Private Function PreparaStr(ByVal strValor As String) As String
        If strValor.Trim = "" Then
            Return "NULL"
        End If
        strValor = Replace(strValor, "'", "''")
        Return "'" & strValor.Trim & "'"

    End Function

    ''' <summary>
    ''' Returns the trimmed text, or DBNull.Value for blank or whitespace-only input, for use as a
    ''' parameter value.
    ''' </summary>
    Private Function ValorSql(ByVal strValor As String) As Object
        If strValor.Trim = "" Then
            Return DBNull.Value
        End If
        Return strValor.Trim

    End Function

    Private Sub Lista_DeEspera()
        Cursor.Current = Cursors.WaitCursor
        Dim miConLis As New frmLis_ConLisEsp
        ' ShowDialog blocks until the list form closes, and a form shown modally is not disposed
        ' on close, hence the Dispose call after it.
        miConLis.ShowDialog()
        miConLis.Dispose()
        Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' Runs strDatos on cnnBDLis, which the caller must already have opened and must close
    ''' afterwards; bolError records the outcome for the caller.
    ''' </summary>
    Private Sub Actualiza_datos2()
        Try
            cmdDatos = New SqlCommand(strDatos, cnnBDLis)
            cmdDatos.ExecuteNonQuery()
            bolError = False

        Catch ex As Exception
            bolError = True
            MessageBox.Show("Error al actualizar datos:" & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Hidden full purge: clicking the logo asks for mPsw followed by today's day number without
    ''' padding, so with password "xyz" on the 7th the entry must be "xyz7".
    ''' </summary>
    Private Sub PicLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicLogo.Click

        Beep()

        Dim strEnt As String

        strEnt = InputBox("Ingresar contraseña.", "Clave de acceso...", "")

        If strEnt <> mPsw & Today.Day.ToString Then
            Beep()
            MessageBox.Show("Contraseña inválida", "No autorizado...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        cnnBDLis.ConnectionString = modstrcnnBDLis
        cnnBDLis.Open()

        datFec = Now.Date.AddDays(-1)
        strFecg = Format(datFec, "yyyyMMdd")


        ' No filter here, so the count covers every row of vwCdx and is the number shown in the
        ' warning.
        strLis = "SELECT COUNT(aCve) " + _
                "FROM vwCdx "

        cmdLis = New SqlCommand(strLis, cnnBDLis)

        Try
            ' Any failure, including a NULL result, leaves the count at 0 rather than stopping the
            ' purge prompt.
            decNum = CDec(cmdLis.ExecuteScalar)
        Catch ex As Exception
            decNum = 0
        End Try

        cnnBDLis.Close()
        cnnBDLis.Dispose()


        ' Button2 makes "No" the default, so pressing Enter cancels.
        Respuesta = MessageBox.Show("Este proceso borrará " & decNum.ToString & " registros." & Chr(13) & _
                    "" & Chr(13) & _
                    "Se recomienda tener un respaldo." & Chr(13) & _
                    "Nota: Una vez borrado, no se puede recuperar " & _
                    "" & Chr(13) & _
                    "" & Chr(13) & _
                    "Confirmar...", _
                    "Inicializar base de datos.", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)

        ' DialogResult.Yes and MsgBoxResult.Yes share the value 6, so comparing the stored
        ' MessageBox result with the MsgBox enumeration works.
        If Respuesta = MsgBoxResult.Yes Then

            Cursor.Current = Cursors.WaitCursor

            cnnBDLis.ConnectionString = modstrcnnBDLis
            cnnBDLis.Open()

            ' Deletes every row of LisCdx with no filter.
            strLis = "DELETE LisCdx"
            dapLis.UpdateCommand = New SqlCommand(strLis, cnnBDLis)
            strDatos = strLis
            Actualiza_datos2()

            cnnBDLis.Close()
            cnnBDLis.Dispose()

            Cursor.Current = Cursors.Default
            ' On failure Actualiza_datos2 has already shown the error, so nothing is logged and no
            ' success message appears.
            If bolError Then Exit Sub

            Beep()

            strMsgLog = "Se inicializó Base de datos. Fueron borrados " & decNum.ToString & " registros."
            Grabar_ErrLog()

            MessageBox.Show("Registros borrados.", "Borrar registros anteriores", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Grabar_parametros handles its own errors; this outer Try only swallows anything that escapes
    ''' it.
    ''' </summary>
    Private Sub GuardarToolStripButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarToolStripButton.Click
        Beep()
        Try
            Grabar_parametros()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ListaDeEsperaToolStripButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaDeEsperaToolStripButton.Click
        Lista_DeEspera()
    End Sub

    ''' <summary>
    ''' Purge of earlier years: the password is mPsw followed by the month and then the day, both
    ''' without padding, so "xyz" on the 5th of March needs "xyz35".
    ''' </summary>
    Private Sub BorrarToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton1.Click
        Beep()
        Dim strEnt As String

        strEnt = InputBox("Ingresar contraseña.", "Clave de acceso...", "")

        If strEnt <> mPsw & Today.Month.ToString & Today.Day.ToString Then
            Beep()
            MessageBox.Show("Contraseña inválida", "No autorizado...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        cnnBDLis.ConnectionString = modstrcnnBDLis
        cnnBDLis.Open()

        strFecg = Format(Now.Date, "yyyyMMdd")

        ' The year goes in as a quoted string, so the filter reads YEAR(aFecR) < 'yyyy', and SQL
        ' Server converts it to a number for the comparison.
        strFilFec = "YEAR(aFecR) < " & PreparaStr(Now.Year.ToString)

        ' The count comes from view vwCdx and its column aFecR, while the delete below targets
        ' table LisCdx and its column LisCdx_FecR, so the number shown is the view's count.
        strLis = "SELECT COUNT(aCve) " + _
                "FROM vwCdx " + _
                "WHERE " & strFilFec

        cmdLis = New SqlCommand(strLis, cnnBDLis)

        Try
            decNum = CDec(cmdLis.ExecuteScalar)
        Catch ex As Exception
            decNum = 0
        End Try

        cnnBDLis.Close()
        cnnBDLis.Dispose()


        Respuesta = MessageBox.Show("Este proceso borrará " & decNum.ToString & " registros." & Chr(13) & _
                    "Sólo borra registros de años anteriores." & Chr(13) & _
                    "" & Chr(13) & _
                    "Se recomienda tener un respaldo." & Chr(13) & _
                    "Nota: Una vez borrado, no se puede recuperar " & _
                    "" & Chr(13) & _
                    "" & Chr(13) & _
                    "Confirmar...", _
                    "Borrar registroa anteriores al año " & Now.Year.ToString & ".", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)

        If Respuesta = MsgBoxResult.Yes Then

            Cursor.Current = Cursors.WaitCursor

            cnnBDLis.ConnectionString = modstrcnnBDLis
            cnnBDLis.Open()

            strFilFec = "YEAR(LisCdx_FecR) < " & PreparaStr(Now.Year.ToString)

            ' Removes only rows whose year is before the current year; rows from the current year
            ' stay.
            strLis = "DELETE LisCdx WHERE " & strFilFec
            dapLis.UpdateCommand = New SqlCommand(strLis, cnnBDLis)
            strDatos = strLis
            Actualiza_datos2()

            cnnBDLis.Close()
            cnnBDLis.Dispose()

            Cursor.Current = Cursors.Default
            If bolError Then Exit Sub

            Beep()

            strMsgLog = "Fueron borrados " & decNum.ToString & " registros de años anteriores a " & Now.Year.ToString
            Grabar_ErrLog()

            MessageBox.Show("Registros borrados.", "Borrar registros anteriores", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

    ''' <summary>
    ''' Appends one line to Bitacora_Lis.log under \DemoDocs\Bitacoras on the drive taken from the
    ''' first two characters of the current directory, such as "C:".
    ''' </summary>
    Private Sub Grabar_ErrLog()
        Try

            ' The second argument, True, opens the file in append mode, so earlier entries are
            ' kept.
            Dim msw As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Mid(CurDir(), 1, 2) & "\DemoDocs\Bitacoras\Bitacora_Lis.log", True)
            ' Each line starts with a day, month, year and time stamp whose month abbreviation is
            ' upper-cased, followed by strMsgLog, which the caller must set first.
            msw.WriteLine(Format(Now, "dd-MMM-yyyy  HH:mm:ss  ").ToUpper + strMsgLog, False)
            ' Any failure to open or write the log is swallowed, so the purge result message is
            ' still shown.
            msw.Close()

        Catch ex As Exception
        End Try

    End Sub

End Class
