' Stand-in for Microsoft SQL Server: only the part of TDS that JalviTix's client uses, storing the data in SQLite.
' One client connection: reads TDS messages (PRELOGIN, LOGIN7, SQL batch, RPC, attention) and writes the replies.

Public Class ConexionTds
    Private ReadOnly tcpCliente As TcpClient
    Private ReadOnly stmRed As NetworkStream
    Private strCatalogo As String = "master"
    Private intTamPaquete As Integer = 4096
    Private bytIdPaquete As Byte
    Private msRespuesta As MemoryStream
    Private bwRespuesta As BinaryWriter
    Private intUltimoDone As Integer

    ' SQL_Latin1_General_CP1_CI_AS: LCID 0x0409, flags 0xD0, sort id 52.
    Private Shared ReadOnly bytIntercalacion As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub New(ByVal tcpNuevo As TcpClient)
        tcpCliente = tcpNuevo
        stmRed = tcpNuevo.GetStream()
    End Sub

    '-----------------------------------------------------------------------------------------
    ' Request loop: one message in, one reply out, until the client closes.
    '-----------------------------------------------------------------------------------------
    Public Sub Atender()
        Try
            Do
                Dim bytTipo As Byte
                Dim bytMsg As Byte() = LeerMensaje(bytTipo)
                If bytMsg Is Nothing Then Exit Do
                msRespuesta = New MemoryStream
                bwRespuesta = New BinaryWriter(msRespuesta)
                intUltimoDone = -1
                Select Case bytTipo
                    Case &H12 : EscribirPrelogin()
                    Case &H10 : EscribirLogin(bytMsg)
                    Case &H1
                        Dim intIni As Integer = SaltarCabeceras(bytMsg)
                        Dim strLote As String = Encoding.Unicode.GetString(bytMsg, intIni, bytMsg.Length - intIni)
                        EscribirResultados(Catalogo.Ejecutar(strCatalogo, strLote, Nothing), False)
                    Case &H3 : EjecutarRpc(bytMsg)
                    Case &H6 : EscribirDone(&HFD, &H20, 0, -1)      ' attention: DONE_ATTN
                    Case Else : EscribirDone(&HFD, 0, 0, -1)
                End Select
                EnviarRespuesta()
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine("SqlServer: " & ex.ToString())
        Finally
            tcpCliente.Close()
        End Try
    End Sub

    ' A message may span several packets; the last one has status bit 0x01 (end of message).
    Private Function LeerMensaje(ByRef bytTipo As Byte) As Byte()
        Dim msMensaje As New MemoryStream
        Dim bytCabecera(7) As Byte
        Do
            If Not LeerExacto(bytCabecera) Then Return Nothing
            bytTipo = bytCabecera(0)
            Dim bytDatos(bytCabecera(2) * 256 + bytCabecera(3) - 9) As Byte
            If Not LeerExacto(bytDatos) Then Return Nothing
            msMensaje.Write(bytDatos, 0, bytDatos.Length)
            If (bytCabecera(1) And 1) <> 0 Then Return msMensaje.ToArray()
        Loop
    End Function

    Private Function LeerExacto(ByVal bytBuffer As Byte()) As Boolean
        Dim intLeidos As Integer = 0
        While intLeidos < bytBuffer.Length
            Dim intN As Integer = stmRed.Read(bytBuffer, intLeidos, bytBuffer.Length - intLeidos)
            If intN = 0 Then Return False
            intLeidos += intN
        End While
        Return True
    End Function

    ' Sends the reply as type 0x04 packets of at most the negotiated size.
    Private Sub EnviarRespuesta()
        Dim bytDatos As Byte() = msRespuesta.ToArray()
        Dim intPos As Integer = 0
        While intPos < bytDatos.Length
            Dim intTrozo As Integer = Math.Min(intTamPaquete - 8, bytDatos.Length - intPos)
            Dim bytPaquete(intTrozo + 7) As Byte
            bytPaquete(0) = &H4
            bytPaquete(1) = If(intPos + intTrozo >= bytDatos.Length, 1, 0)
            bytPaquete(2) = CByte((intTrozo + 8) >> 8)
            bytPaquete(3) = CByte((intTrozo + 8) And &HFF)
            bytIdPaquete = CByte((bytIdPaquete + 1) And &HFF)
            bytPaquete(6) = bytIdPaquete
            Buffer.BlockCopy(bytDatos, intPos, bytPaquete, 8, intTrozo)
            stmRed.Write(bytPaquete, 0, bytPaquete.Length)
            intPos += intTrozo
        End While
        msRespuesta.SetLength(0)
    End Sub

    ' SQL batch and RPC messages start with ALL_HEADERS (DWORD total length included).
    Private Shared Function SaltarCabeceras(ByVal bytMsg As Byte()) As Integer
        If bytMsg.Length < 4 Then Return 0
        Dim intTotal As Integer = BitConverter.ToInt32(bytMsg, 0)
        Return If(intTotal >= 4 AndAlso intTotal <= bytMsg.Length, intTotal, 0)
    End Function

    '-----------------------------------------------------------------------------------------
    ' PRELOGIN: VERSION, ENCRYPTION (not supported: never TLS), INSTOPT, THREADID, MARS.
    '-----------------------------------------------------------------------------------------
    Private Sub EscribirPrelogin()
        Dim bytDatos As Byte()() = {New Byte() {12, 0, &H7, &HD0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0, 0, 0, 0}, New Byte() {0}}
        Dim intOffset As Integer = bytDatos.Length * 5 + 1
        For intOpcion As Integer = 0 To bytDatos.Length - 1
            bwRespuesta.Write(CByte(intOpcion))
            bwRespuesta.Write(New Byte() {CByte(intOffset >> 8), CByte(intOffset And &HFF), 0, CByte(bytDatos(intOpcion).Length)})
            intOffset += bytDatos(intOpcion).Length
        Next
        bwRespuesta.Write(CByte(&HFF))
        For Each bytOpcion As Byte() In bytDatos
            bwRespuesta.Write(bytOpcion)
        Next
    End Sub

    '-----------------------------------------------------------------------------------------
    ' LOGIN7: any user is accepted; the catalog comes from the offsets table (Database at 68).
    '-----------------------------------------------------------------------------------------
    Private Sub EscribirLogin(ByVal bytMsg As Byte())
        Dim intTamPedido As Integer = BitConverter.ToInt32(bytMsg, 8)
        Dim intOfs As Integer = BitConverter.ToUInt16(bytMsg, 68)
        Dim intLargo As Integer = BitConverter.ToUInt16(bytMsg, 70)
        If intLargo > 0 Then strCatalogo = Encoding.Unicode.GetString(bytMsg, intOfs, intLargo * 2)
        Try
            Catalogo.Abrir(strCatalogo)
        Catch ex As Exception
            EscribirError(4060, "Cannot open database """ & strCatalogo & """ requested by the login. " & ex.Message)
            EscribirDone(&HFD, &H2, 0, -1)
            Return
        End Try
        Dim intTamNuevo As Integer = If(intTamPedido >= 512 AndAlso intTamPedido <= 32767, intTamPedido, 4096)
        EscribirToken(&HE3, Contenido(Sub(bw)
                                          bw.Write(CByte(1))
                                          EscribirBVarchar(bw, strCatalogo)
                                          EscribirBVarchar(bw, "master")
                                      End Sub))
        EscribirToken(&HE3, Contenido(Sub(bw)
                                          bw.Write(CByte(7))
                                          bw.Write(CByte(bytIntercalacion.Length))
                                          bw.Write(bytIntercalacion)
                                          bw.Write(CByte(0))
                                      End Sub))
        EscribirToken(&HE3, Contenido(Sub(bw)
                                          bw.Write(CByte(4))
                                          EscribirBVarchar(bw, intTamNuevo.ToString())
                                          EscribirBVarchar(bw, intTamPaquete.ToString())
                                      End Sub))
        EscribirToken(&HAD, Contenido(Sub(bw)
                                          bw.Write(CByte(1))                              ' SQL interface
                                          bw.Write(New Byte() {&H74, 0, 0, &H4})          ' TDS 7.4
                                          EscribirBVarchar(bw, "Microsoft SQL Server")
                                          bw.Write(New Byte() {12, 0, &H7, &HD0})         ' 12.0.2000
                                      End Sub))
        EscribirDone(&HFD, 0, 0, -1)
        EnviarRespuesta()
        intTamPaquete = intTamNuevo
    End Sub

    '-----------------------------------------------------------------------------------------
    ' RPC: sp_executesql (proc id 10) with @stmt, @params and the named parameters; a named
    ' procedure runs as EXEC name.
    '-----------------------------------------------------------------------------------------
    Private Sub EjecutarRpc(ByVal bytMsg As Byte())
        Dim lstRes As List(Of Resultado)
        Try
            Dim intPos As Integer = SaltarCabeceras(bytMsg)
            Dim strProc As String
            Dim intNombre As Integer = BitConverter.ToUInt16(bytMsg, intPos)
            intPos += 2
            If intNombre = &HFFFF Then
                Dim intId As Integer = BitConverter.ToUInt16(bytMsg, intPos)
                ' Only special procedure id 10 is recognised here. SQL Server also accepts other
                ' ids, such as those of sp_prepare and sp_execute, which in this stub end in the
                ' error thrown below.
                strProc = If(intId = 10, "sp_executesql", "procedure id " & intId)
                intPos += 2
            Else
                strProc = Encoding.Unicode.GetString(bytMsg, intPos, intNombre * 2)
                intPos += intNombre * 2
            End If
            intPos += 2                                         ' option flags
            Dim lstNombres As New List(Of String)
            Dim lstValores As New List(Of Object)
            While intPos < bytMsg.Length AndAlso bytMsg(intPos) < &H80
                Dim intLargo As Integer = bytMsg(intPos)
                lstNombres.Add(Encoding.Unicode.GetString(bytMsg, intPos + 1, intLargo * 2))
                ' The status flags byte is skipped unread, so an output parameter is treated as
                ' input and no RETURNVALUE token is sent. SQL Server returns the value of each
                ' output parameter.
                intPos += 1 + intLargo * 2 + 1                  ' name and status flags
                lstValores.Add(LeerValor(bytMsg, intPos))
            End While
            If strProc.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Dim dicPrm As New Dictionary(Of String, Object)
                For intPrm As Integer = 2 To lstNombres.Count - 1
                    dicPrm(lstNombres(intPrm)) = lstValores(intPrm)
                Next
                lstRes = Catalogo.Ejecutar(strCatalogo, CStr(lstValores(0)), dicPrm)
            ElseIf strProc.StartsWith("procedure id ") Then
                Throw New Exception("RPC " & strProc & " is not supported.")
            Else
                lstRes = Catalogo.Ejecutar(strCatalogo, "EXEC " & strProc, Nothing)
            End If
        Catch ex As Exception
            lstRes = New List(Of Resultado) From {New Resultado With {.strError = ex.Message}}
        End Try
        EscribirResultados(lstRes, True)
    End Sub

    ' TYPE_INFO and value of one RPC parameter.
    Private Shared Function LeerValor(ByVal bytMsg As Byte(), ByRef intPos As Integer) As Object
        Dim bytTipo As Byte = bytMsg(intPos)
        intPos += 1
        Select Case bytTipo
            Case &HE7, &HEF, &HA7, &HAF                         ' NVARCHAR, NCHAR, VARCHAR, CHAR
                Dim intMax As Integer = BitConverter.ToUInt16(bytMsg, intPos)
                intPos += 7                                     ' max length and collation
                Dim msTexto As New MemoryStream
                If intMax = &HFFFF Then                         ' PLP: total length, then chunks
                    If BitConverter.ToUInt64(bytMsg, intPos) = UInt64.MaxValue Then intPos += 8 : Return DBNull.Value
                    intPos += 8
                    Do
                        Dim intTrozo As Integer = BitConverter.ToInt32(bytMsg, intPos)
                        intPos += 4
                        If intTrozo = 0 Then Exit Do
                        msTexto.Write(bytMsg, intPos, intTrozo)
                        intPos += intTrozo
                    Loop
                Else
                    Dim intLargo As Integer = BitConverter.ToUInt16(bytMsg, intPos)
                    intPos += 2
                    If intLargo = &HFFFF Then Return DBNull.Value
                    msTexto.Write(bytMsg, intPos, intLargo)
                    intPos += intLargo
                End If
                If bytTipo = &HE7 OrElse bytTipo = &HEF Then Return Encoding.Unicode.GetString(msTexto.ToArray())
                Return Encoding.Latin1.GetString(msTexto.ToArray())
            Case &H63, &H23                                     ' NTEXT (a long @stmt), TEXT
                intPos += 9                                     ' max length and collation
                Dim intLargo As Integer = BitConverter.ToInt32(bytMsg, intPos)
                intPos += 4
                If intLargo < 0 Then Return DBNull.Value
                intPos += intLargo
                If bytTipo = &H63 Then Return Encoding.Unicode.GetString(bytMsg, intPos - intLargo, intLargo)
                Return Encoding.Latin1.GetString(bytMsg, intPos - intLargo, intLargo)
            Case &H26, &H68, &H6D, &H6F                         ' INTN, BITN, FLTN, DATETIMN
                Dim intLargo As Integer = bytMsg(intPos + 1)
                Dim intIni As Integer = intPos + 2
                intPos = intIni + intLargo
                If intLargo = 0 Then Return DBNull.Value
                If bytTipo = &H26 Then
                    Select Case intLargo
                        Case 1 : Return CLng(bytMsg(intIni))
                        Case 2 : Return CLng(BitConverter.ToInt16(bytMsg, intIni))
                        Case 4 : Return CLng(BitConverter.ToInt32(bytMsg, intIni))
                        Case Else : Return BitConverter.ToInt64(bytMsg, intIni)
                    End Select
                ElseIf bytTipo = &H68 Then
                    Return If(bytMsg(intIni) <> 0, 1L, 0L)
                ElseIf bytTipo = &H6D Then
                    Return If(intLargo = 4, CDbl(BitConverter.ToSingle(bytMsg, intIni)), BitConverter.ToDouble(bytMsg, intIni))
                ElseIf intLargo = 4 Then
                    Return Catalogo.TextoFecha(New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(bytMsg, intIni)).AddMinutes(BitConverter.ToUInt16(bytMsg, intIni + 2)))
                Else
                    Return Catalogo.TextoFecha(New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(bytMsg, intIni)).AddMilliseconds(BitConverter.ToUInt32(bytMsg, intIni + 4) * 10.0 / 3.0))
                End If
            Case Else
                ' This stub reads only character, text, integer, bit, float and datetime
                ' parameters. SQL Server also accepts DECIMAL, MONEY, DATETIME2, UNIQUEIDENTIFIER,
                ' VARBINARY and others, which here make the whole RPC fail with this message.
                Throw New NotSupportedException("Parameter type 0x" & bytTipo.ToString("X2") & " is not supported.")
        End Select
    End Function

    '-----------------------------------------------------------------------------------------
    ' Result tokens. A batch ends each statement with DONE (DONE_MORE on all but the last);
    ' an RPC uses DONEINPROC, then RETURNSTATUS and DONEPROC.
    '-----------------------------------------------------------------------------------------
    Private Sub EscribirResultados(ByVal lstRes As List(Of Resultado), ByVal bolRpc As Boolean)
        Dim bytDone As Byte = If(bolRpc, &HFF, &HFD)
        Dim intMas As Integer = If(bolRpc, 1, 0)
        Dim bolError As Boolean = False
        For Each res As Resultado In lstRes
            If res.strError IsNot Nothing Then
                ' Every failure is sent as error 50000 with class 16 and the catalog's message
                ' text. SQL Server sends the real error number, state and severity of the failing
                ' statement.
                EscribirError(50000, res.strError)
                EscribirDone(bytDone, &H2 Or intMas, 0, -1)
                bolError = True
            ElseIf res.lstNombres IsNot Nothing Then
                EscribirColumnas(res)
                For Each objFila As Object() In res.lstFilas
                    EscribirFila(res.strTipos, objFila)
                Next
                EscribirDone(bytDone, intMas, res.bytComando, res.lngFilas)
            Else
                EscribirDone(bytDone, intMas, res.bytComando, res.lngFilas)
            End If
        Next
        If bolRpc Then
            ' The status is always 0 in this stub, whereas SQL Server returns the procedure's own
            ' return value.
            bwRespuesta.Write(CByte(&H79))                      ' RETURNSTATUS 0
            bwRespuesta.Write(0)
            EscribirDone(&HFE, If(bolError, &H2, 0), 0, -1)
        ElseIf lstRes.Count = 0 Then
            EscribirDone(&HFD, 0, 0, -1)
        End If
    End Sub

    Private Sub EscribirColumnas(ByVal res As Resultado)
        bwRespuesta.Write(CByte(&H81))
        bwRespuesta.Write(CUShort(res.lstNombres.Count))
        For intCol As Integer = 0 To res.lstNombres.Count - 1
            bwRespuesta.Write(0UI)                              ' UserType
            bwRespuesta.Write(CUShort(&H5))                     ' nullable, read/write
            Select Case res.strTipos(intCol)
                Case "S"
                    bwRespuesta.Write(CByte(&HE7))
                    bwRespuesta.Write(CUShort(8000))
                    bwRespuesta.Write(bytIntercalacion)
                Case "I" : bwRespuesta.Write(New Byte() {&H26, 4})
                Case "L" : bwRespuesta.Write(New Byte() {&H26, 8})
                Case "F" : bwRespuesta.Write(New Byte() {&H6D, 8})
                Case "D" : bwRespuesta.Write(New Byte() {&H6F, 8})
            End Select
            EscribirBVarchar(bwRespuesta, res.lstNombres(intCol))
        Next
    End Sub

    Private Sub EscribirFila(ByVal strTipos As String(), ByVal objFila As Object())
        bwRespuesta.Write(CByte(&HD1))
        For intCol As Integer = 0 To strTipos.Length - 1
            Dim objValor As Object = objFila(intCol)
            Dim bolNulo As Boolean = TypeOf objValor Is DBNull
            Select Case strTipos(intCol)
                Case "S"
                    If bolNulo Then
                        bwRespuesta.Write(UShort.MaxValue)
                    Else
                        Dim strValor As String = CStr(objValor)
                        ' Strings are cut to 4000 characters under a column declared as NVARCHAR
                        ' of 8000 bytes. SQL Server describes longer data as NVARCHAR(MAX) and
                        ' sends the whole value.
                        Dim bytTexto As Byte() = Encoding.Unicode.GetBytes(If(strValor.Length > 4000, strValor.Substring(0, 4000), strValor))
                        bwRespuesta.Write(CUShort(bytTexto.Length))
                        bwRespuesta.Write(bytTexto)
                    End If
                Case Else
                    If bolNulo Then
                        bwRespuesta.Write(CByte(0))
                    ElseIf strTipos(intCol) = "I" Then
                        bwRespuesta.Write(CByte(4))
                        bwRespuesta.Write(CInt(objValor))
                    ElseIf strTipos(intCol) = "L" Then
                        bwRespuesta.Write(CByte(8))
                        bwRespuesta.Write(CLng(objValor))
                    ElseIf strTipos(intCol) = "F" Then
                        bwRespuesta.Write(CByte(8))
                        bwRespuesta.Write(CDbl(objValor))
                    Else
                        ' DATETIME: days since 1900-01-01, then 1/300 s since midnight.
                        Dim datFecha As DateTime = CDate(objValor)
                        Dim lngTics As Long = CLng(Math.Round(datFecha.TimeOfDay.TotalMilliseconds * 0.3))
                        Dim intDias As Integer = (datFecha.Date - New DateTime(1900, 1, 1)).Days
                        If lngTics >= 25920000 Then intDias += 1 : lngTics = 0
                        bwRespuesta.Write(CByte(8))
                        bwRespuesta.Write(intDias)
                        bwRespuesta.Write(CUInt(lngTics))
                    End If
            End Select
        Next
    End Sub

    ' ERROR token: number, state, class 16, message, server name, procedure name, line number.
    Private Sub EscribirError(ByVal intNumero As Integer, ByVal strMensaje As String)
        If strMensaje.Length > 4000 Then strMensaje = strMensaje.Substring(0, 4000)
        EscribirToken(&HAA, Contenido(Sub(bw)
                                          bw.Write(intNumero)
                                          bw.Write(CByte(1))
                                          bw.Write(CByte(16))
                                          bw.Write(CUShort(strMensaje.Length))
                                          bw.Write(Encoding.Unicode.GetBytes(strMensaje))
                                          EscribirBVarchar(bw, "SqlServer")
                                          EscribirBVarchar(bw, "")
                                          bw.Write(1)
                                      End Sub))
    End Sub

    ' DONE, DONEPROC or DONEINPROC; a later DONE sets DONE_MORE on the one before it.
    Private Sub EscribirDone(ByVal bytToken As Byte, ByVal intEstado As Integer, ByVal bytComando As Byte, ByVal lngFilas As Long)
        bwRespuesta.Flush()
        If bytToken = &HFD AndAlso intUltimoDone >= 0 Then msRespuesta.GetBuffer()(intUltimoDone + 1) = msRespuesta.GetBuffer()(intUltimoDone + 1) Or CByte(1)
        If bytToken = &HFD Then intUltimoDone = CInt(msRespuesta.Position)
        If lngFilas >= 0 Then intEstado = intEstado Or &H10        ' DONE_COUNT
        bwRespuesta.Write(bytToken)
        bwRespuesta.Write(CUShort(intEstado))
        bwRespuesta.Write(CUShort(bytComando))
        bwRespuesta.Write(Math.Max(lngFilas, 0L))
    End Sub

    Private Sub EscribirToken(ByVal bytTipo As Byte, ByVal bytContenido As Byte())
        bwRespuesta.Write(bytTipo)
        bwRespuesta.Write(CUShort(bytContenido.Length))
        bwRespuesta.Write(bytContenido)
    End Sub

    Private Shared Function Contenido(ByVal subEscribir As Action(Of BinaryWriter)) As Byte()
        Dim msContenido As New MemoryStream
        Dim bwContenido As New BinaryWriter(msContenido)
        subEscribir(bwContenido)
        bwContenido.Flush()
        Return msContenido.ToArray()
    End Function

    Private Shared Sub EscribirBVarchar(ByVal bw As BinaryWriter, ByVal strTexto As String)
        bw.Write(CByte(strTexto.Length))
        bw.Write(Encoding.Unicode.GetBytes(strTexto))
    End Sub
End Class
