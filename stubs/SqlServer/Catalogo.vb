' Stand-in for Microsoft SQL Server: only the part of TDS that JalviTix's client uses, storing the data in SQLite.
' This file keeps one SQLite file per catalog, turns the program's T-SQL into SQLite's dialect and runs it.

'---------------------------------------------------------------------------------------------
' One result of a statement: a result set (lstNombres not Nothing), a row count, or an error.
'---------------------------------------------------------------------------------------------
Public Class Resultado
    Public lstNombres As List(Of String)
    Public strTipos As String()             ' per column: S text, I int, L bigint, F float, D datetime
    Public lstFilas As New List(Of Object())
    Public lngFilas As Long = -1            ' -1: no row count
    Public bytComando As Byte               ' CurCmd of the DONE token
    Public strError As String
End Class

Public Class Catalogo
    Public Shared strCarpeta As String
    Public Shared strEsquema As String

    Private Shared ReadOnly objCandado As New Object
    Private Shared ReadOnly dicConexiones As New Dictionary(Of String, SqliteConnection)(StringComparer.OrdinalIgnoreCase)
    Private Shared ReadOnly culInv As CultureInfo = CultureInfo.InvariantCulture
    Private Const strFormatoFecha As String = "yyyy-MM-dd HH:mm:ss"

    '-----------------------------------------------------------------------------------------
    ' Opens (and on first use creates from the schema file) the catalog's SQLite file.
    '-----------------------------------------------------------------------------------------
    Public Shared Sub Abrir(ByVal strCatalogo As String)
        SyncLock objCandado
            Conexion(strCatalogo)
        End SyncLock
    End Sub

    '-----------------------------------------------------------------------------------------
    ' Runs a batch of T-SQL; the list ends at the first error. Parameters bind by name.
    '-----------------------------------------------------------------------------------------
    Public Shared Function Ejecutar(ByVal strCatalogo As String, ByVal strLote As String, ByVal dicPrm As Dictionary(Of String, Object)) As List(Of Resultado)
        Dim lstRes As New List(Of Resultado)
        ' A single lock covers every catalog, so batches run one at a time, unlike SQL Server,
        ' which runs sessions concurrently.
        SyncLock objCandado
            Try
                EjecutarLote(Conexion(strCatalogo), strLote, dicPrm, lstRes)
            Catch ex As Exception
                lstRes.Add(New Resultado With {.strError = ex.Message})
            End Try
        End SyncLock
        Return lstRes
    End Function

    Private Shared Function Conexion(ByVal strCatalogo As String) As SqliteConnection
        Dim cnn As SqliteConnection = Nothing
        If dicConexiones.TryGetValue(strCatalogo, cnn) Then Return cnn
        If Not Regex.IsMatch(strCatalogo, "^[\w\-]+$") Then Throw New Exception("Invalid database name '" & strCatalogo & "'.")
        Dim strArchivo As String = Path.Combine(strCarpeta, strCatalogo & ".db")
        Dim bolNuevo As Boolean = Not File.Exists(strArchivo)
        cnn = New SqliteConnection("Data Source=" & strArchivo & ";Pooling=False")
        cnn.Open()
        Try
            EjecutarSinResultado(cnn, "CREATE TABLE IF NOT EXISTS _Procedimientos (Nombre TEXT PRIMARY KEY COLLATE NOCASE, Cuerpo TEXT)", Nothing)
            ' A missing file is built from the schema file on first open, whereas SQL Server needs
            ' the database to exist already.
            If bolNuevo Then
                ' The schema is SQL Server's dialect with GO lines between batches.
                For Each strLote As String In Regex.Split(File.ReadAllText(strEsquema), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                    Dim lstRes As New List(Of Resultado)
                    If Not EjecutarLote(cnn, strLote, Nothing, lstRes) Then
                        Throw New Exception("Schema " & strEsquema & ": " & lstRes(lstRes.Count - 1).strError)
                    End If
                Next
            End If
        Catch
            cnn.Close()
            If bolNuevo Then File.Delete(strArchivo)
            Throw
        End Try
        dicConexiones(strCatalogo) = cnn
        Return cnn
    End Function

    '-----------------------------------------------------------------------------------------
    ' Runs every statement of a batch; returns False after the first error (already in lstRes).
    '-----------------------------------------------------------------------------------------
    Private Shared Function EjecutarLote(ByVal cnn As SqliteConnection, ByVal strLote As String, ByVal dicPrm As Dictionary(Of String, Object), ByVal lstRes As List(Of Resultado)) As Boolean
        Dim lstSent As List(Of String) = Dividir(strLote)
        If lstSent.Count = 0 Then Return True
        ' CREATE PROCEDURE takes the whole batch: its body is kept and run again by EXEC.
        Dim mProc As Match = Regex.Match(lstSent(0), "^CREATE\s+PROC(?:EDURE)?\s+(?:dbo\.)?(\w+)\s+AS\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If mProc.Success Then
            lstSent(0) = mProc.Groups(2).Value
            Dim dicProc As New Dictionary(Of String, Object) From {{"@n", mProc.Groups(1).Value}, {"@c", String.Join(";" & vbLf, lstSent)}}
            Try
                EjecutarSinResultado(cnn, "INSERT OR REPLACE INTO _Procedimientos (Nombre, Cuerpo) VALUES (@n, @c)", dicProc)
            Catch ex As Exception
                lstRes.Add(New Resultado With {.strError = ex.Message})
                Return False
            End Try
            lstRes.Add(New Resultado)
            Return True
        End If
        For Each strSent As String In lstSent
            Try
                ' EXEC takes only a bare procedure name. Arguments or a return variable make the
                ' match fail, and the text then goes to SQLite as a plain statement.
                Dim mExec As Match = Regex.Match(strSent, "^EXEC(?:UTE)?\s+(?:dbo\.)?(\w+)$", RegexOptions.IgnoreCase)
                If mExec.Success Then
                    Dim strCuerpo As Object
                    Using cmd As SqliteCommand = cnn.CreateCommand()
                        cmd.CommandText = "SELECT Cuerpo FROM _Procedimientos WHERE Nombre = @n"
                        cmd.Parameters.AddWithValue("@n", mExec.Groups(1).Value)
                        strCuerpo = cmd.ExecuteScalar()
                    End Using
                    If strCuerpo Is Nothing Then Throw New Exception("Could not find stored procedure '" & mExec.Groups(1).Value & "'.")
                    If Not EjecutarLote(cnn, CStr(strCuerpo), Nothing, lstRes) Then Return False
                Else
                    lstRes.Add(EjecutarSentencia(cnn, Traducir(cnn, strSent), dicPrm))
                End If
            Catch ex As Exception
                lstRes.Add(New Resultado With {.strError = ex.Message})
                ' The batch stops at the first failing statement, unlike SQL Server, where many
                ' errors end only that statement and the batch goes on.
                Return False
            End Try
        Next
        Return True
    End Function

    Private Shared Sub EjecutarSinResultado(ByVal cnn As SqliteConnection, ByVal strSql As String, ByVal dicPrm As Dictionary(Of String, Object))
        Using cmd As SqliteCommand = cnn.CreateCommand()
            cmd.CommandText = strSql
            If dicPrm IsNot Nothing Then
                For Each kvp As KeyValuePair(Of String, Object) In dicPrm
                    cmd.Parameters.AddWithValue(kvp.Key, kvp.Value)
                Next
            End If
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    '-----------------------------------------------------------------------------------------
    ' Runs one (already translated) statement and buffers its rows.
    '-----------------------------------------------------------------------------------------
    Private Shared Function EjecutarSentencia(ByVal cnn As SqliteConnection, ByVal strSql As String, ByVal dicPrm As Dictionary(Of String, Object)) As Resultado
        Dim res As New Resultado
        Dim strVerbo As String = Regex.Match(strSql, "^\w+").Value.ToUpperInvariant()
        Dim strDecl As String() = Nothing
        Using cmd As SqliteCommand = cnn.CreateCommand()
            cmd.CommandText = strSql
            If dicPrm IsNot Nothing Then
                For Each kvp As KeyValuePair(Of String, Object) In dicPrm
                    cmd.Parameters.AddWithValue(kvp.Key, If(kvp.Value, DBNull.Value))
                Next
            End If
            Using rdr As SqliteDataReader = cmd.ExecuteReader()
                If rdr.FieldCount = 0 Then
                    Select Case strVerbo
                        Case "INSERT" : res.bytComando = &HC3 : res.lngFilas = rdr.RecordsAffected
                        Case "DELETE" : res.bytComando = &HC4 : res.lngFilas = rdr.RecordsAffected
                        Case "UPDATE" : res.bytComando = &HC5 : res.lngFilas = rdr.RecordsAffected
                    End Select
                    Return res
                End If
                Dim intCols As Integer = rdr.FieldCount
                ReDim strDecl(intCols - 1)
                res.lstNombres = New List(Of String)
                For intCol As Integer = 0 To intCols - 1
                    res.lstNombres.Add(rdr.GetName(intCol))
                    Try
                        strDecl(intCol) = rdr.GetDataTypeName(intCol).ToUpperInvariant()
                    Catch
                        strDecl(intCol) = ""
                    End Try
                Next
                While rdr.Read()
                    Dim objFila(intCols - 1) As Object
                    rdr.GetValues(objFila)
                    res.lstFilas.Add(objFila)
                End While
            End Using
        End Using
        res.bytComando = &HC1
        res.lngFilas = res.lstFilas.Count
        ReDim res.strTipos(res.lstNombres.Count - 1)
        For intCol As Integer = 0 To res.strTipos.Length - 1
            ' Types come from the declared name or from the values, so one integer column can come
            ' back as int in one result and as bigint in another where a value passes 32 bits.
            res.strTipos(intCol) = TipoColumna(strDecl(intCol), res.lstFilas, intCol)
            For Each objFila As Object() In res.lstFilas
                objFila(intCol) = Convertir(objFila(intCol), res.strTipos(intCol))
            Next
        Next
        Return res
    End Function

    ' The declared type (SQLite carries it through views) decides; otherwise the first non-null value.
    Private Shared Function TipoColumna(ByVal strDecl As String, ByVal lstFilas As List(Of Object()), ByVal intCol As Integer) As String
        Dim strTipo As String = ""
        If strDecl.Contains("DATE") OrElse strDecl.Contains("TIME") Then
            Return "D"
        ElseIf strDecl.Contains("CHAR") OrElse strDecl.Contains("TEXT") OrElse strDecl.Contains("CLOB") Then
            Return "S"
        ElseIf strDecl.Contains("INT") Then
            strTipo = "I"
        ElseIf strDecl.Contains("REAL") OrElse strDecl.Contains("FLOA") OrElse strDecl.Contains("DOUB") Then
            Return "F"
        Else
            For Each objFila As Object() In lstFilas
                If TypeOf objFila(intCol) Is Long Then strTipo = "I" : Exit For
                If TypeOf objFila(intCol) Is Double Then Return "F"
                If TypeOf objFila(intCol) Is String Then Return "S"
            Next
            If strTipo = "" Then Return "I"
        End If
        ' Integers: 4 bytes unless a value does not fit.
        For Each objFila As Object() In lstFilas
            If TypeOf objFila(intCol) Is Long AndAlso (CLng(objFila(intCol)) > Integer.MaxValue OrElse CLng(objFila(intCol)) < Integer.MinValue) Then Return "L"
        Next
        Return strTipo
    End Function

    Private Shared Function Convertir(ByVal objValor As Object, ByVal strTipo As String) As Object
        If objValor Is Nothing OrElse TypeOf objValor Is DBNull Then Return DBNull.Value
        Dim strValor As String = Convert.ToString(objValor, culInv)
        Select Case strTipo
            Case "S"
                Return strValor
            Case "I", "L"
                Dim dblNum As Double
                If TypeOf objValor Is Long Then Return objValor
                If Double.TryParse(strValor, NumberStyles.Float, culInv, dblNum) Then Return CLng(Math.Round(dblNum))
            Case "F"
                Dim dblNum As Double
                If Double.TryParse(strValor, NumberStyles.Float, culInv, dblNum) Then Return dblNum
            Case "D"
                Dim datFecha As DateTime
                If DateTime.TryParseExact(NormalizarFecha(strValor), strFormatoFecha, culInv, DateTimeStyles.None, datFecha) OrElse
                   DateTime.TryParse(strValor, culInv, DateTimeStyles.None, datFecha) Then Return datFecha
        End Select
        ' A value that cannot be read as its column's type comes back as NULL, with no error.
        Return DBNull.Value
    End Function

    '-----------------------------------------------------------------------------------------
    ' Splits a batch at ';' outside string literals, dropping -- and /* */ comments.
    '-----------------------------------------------------------------------------------------
    Private Shared Function Dividir(ByVal strLote As String) As List(Of String)
        Dim lstSent As New List(Of String)
        Dim sbActual As New StringBuilder
        Dim intPos As Integer = 0
        While intPos < strLote.Length
            Dim strDos As String = If(intPos + 1 < strLote.Length, strLote.Substring(intPos, 2), "")
            If strLote(intPos) = "'"c Then
                Dim intFin As Integer = FinLiteral(strLote, intPos)
                sbActual.Append(strLote, intPos, intFin - intPos)
                intPos = intFin
            ElseIf strDos = "--" Then
                While intPos < strLote.Length AndAlso strLote(intPos) <> vbLf
                    intPos += 1
                End While
            ElseIf strDos = "/*" Then
                Dim intFin As Integer = strLote.IndexOf("*/", intPos + 2)
                intPos = If(intFin < 0, strLote.Length, intFin + 2)
                sbActual.Append(" "c)
            ElseIf strLote(intPos) = ";"c Then
                If sbActual.ToString().Trim() <> "" Then lstSent.Add(sbActual.ToString().Trim())
                sbActual.Clear()
                intPos += 1
            Else
                sbActual.Append(strLote(intPos))
                intPos += 1
            End If
        End While
        If sbActual.ToString().Trim() <> "" Then lstSent.Add(sbActual.ToString().Trim())
        Return lstSent
    End Function

    ' Index just past the literal that starts at intInicio ('' is a quote inside it).
    Private Shared Function FinLiteral(ByVal strTexto As String, ByVal intInicio As Integer) As Integer
        Dim intPos As Integer = intInicio + 1
        While intPos < strTexto.Length
            If strTexto(intPos) = "'"c Then
                If intPos + 1 < strTexto.Length AndAlso strTexto(intPos + 1) = "'"c Then
                    intPos += 2
                    Continue While
                End If
                Return intPos + 1
            End If
            intPos += 1
        End While
        Return strTexto.Length
    End Function

    '-----------------------------------------------------------------------------------------
    ' T-SQL to SQLite, only what the program uses. Literals are set aside while the code is
    ' rewritten, and date literals are put in the stored form 'yyyy-MM-dd HH:mm:ss'.
    '-----------------------------------------------------------------------------------------
    Private Shared Function Traducir(ByVal cnn As SqliteConnection, ByVal strSent As String) As String
        Dim lstLiterales As New List(Of String)
        Dim sbCodigo As New StringBuilder
        Dim intPos As Integer = 0
        While intPos < strSent.Length
            If strSent(intPos) = "'"c Then
                Dim intFin As Integer = FinLiteral(strSent, intPos)
                Dim strTexto As String = strSent.Substring(intPos + 1, Math.Max(0, intFin - intPos - 2)).Replace("''", "'")
                ' Every literal in one of the date forms is rewritten, even one compared or stored
                ' as plain text, so eight digits that make a valid date come back with dashes and
                ' a time.
                lstLiterales.Add(NormalizarFecha(strTexto))
                sbCodigo.Append(ChrW(1)).Append(lstLiterales.Count - 1).Append(ChrW(1))
                intPos = intFin
            Else
                sbCodigo.Append(strSent(intPos))
                intPos += 1
            End If
        End While
        Const opc As RegexOptions = RegexOptions.IgnoreCase
        Dim strCodigo As String = sbCodigo.ToString()
        strCodigo = Regex.Replace(strCodigo, "\bdbo\.", "", opc)
        strCodigo = Regex.Replace(strCodigo, "\bN(?=\x01)", "", opc)
        ' YEAR is translated only when its argument has no parentheses, so YEAR(GETDATE()) reaches
        ' SQLite unchanged.
        strCodigo = Regex.Replace(strCodigo, "\bYEAR\s*\(\s*([^()]+?)\s*\)", "CAST(strftime('%Y', $1) AS INTEGER)", opc)
        strCodigo = Regex.Replace(strCodigo, "^DELETE\s+(?!FROM\b)", "DELETE FROM ", opc)
        strCodigo = Regex.Replace(strCodigo, "(\w+)\s+\w+\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)(\s+NOT\s+NULL)?(\s+PRIMARY\s+KEY)?", "$1 INTEGER PRIMARY KEY AUTOINCREMENT", opc)
        ' INSERT without a column list: name the columns, leaving out the identity one.
        Dim mIns As Match = Regex.Match(strCodigo, "^(INSERT\s+(?:INTO\s+)?)(\w+)(\s+VALUES\b)", opc)
        If mIns.Success Then
            strCodigo = "INSERT INTO " & mIns.Groups(2).Value & " (" & String.Join(", ", ColumnasInsertables(cnn, mIns.Groups(2).Value)) & ")" &
                        strCodigo.Substring(mIns.Groups(3).Index)
        End If
        Return Regex.Replace(strCodigo, "\x01(\d+)\x01", Function(m As Match) "'" & lstLiterales(CInt(m.Groups(1).Value)).Replace("'", "''") & "'")
    End Function

    Private Shared Function ColumnasInsertables(ByVal cnn As SqliteConnection, ByVal strTabla As String) As List(Of String)
        Dim lstCols As New List(Of String)
        Using cmd As SqliteCommand = cnn.CreateCommand()
            cmd.CommandText = "SELECT p.name, p.type, p.pk, m.sql FROM sqlite_master m, pragma_table_info(m.name) p WHERE m.type = 'table' AND m.name = @t COLLATE NOCASE"
            cmd.Parameters.AddWithValue("@t", strTabla)
            Using rdr As SqliteDataReader = cmd.ExecuteReader()
                While rdr.Read()
                    Dim bolIdentidad As Boolean = rdr.GetInt32(2) > 0 AndAlso rdr.GetString(1).ToUpperInvariant() = "INTEGER" AndAlso
                                                  rdr.GetString(3).ToUpperInvariant().Contains("AUTOINCREMENT")
                    If Not bolIdentidad Then lstCols.Add(rdr.GetString(0))
                End While
            End Using
        End Using
        If lstCols.Count = 0 Then Throw New Exception("Invalid object name '" & strTabla & "'.")
        Return lstCols
    End Function

    ' 'yyyyMMdd[ HH:mm[:ss]]' and 'yyyy-MM-dd[ HH:mm[:ss]]' become 'yyyy-MM-dd HH:mm:ss'; other text is kept.
    Public Shared Function NormalizarFecha(ByVal strTexto As String) As String
        ' Fractional seconds are matched and then dropped, unlike a SQL Server datetime, which
        ' keeps milliseconds.
        Dim m As Match = Regex.Match(strTexto, "^(\d{4})-?(\d{2})-?(\d{2})(?:[ T](\d{1,2}):(\d{2})(?::(\d{2})(?:\.\d+)?)?)?$")
        If Not m.Success Then Return strTexto
        Dim intPartes(5) As Integer
        For intGrupo As Integer = 1 To 6
            If m.Groups(intGrupo).Success Then intPartes(intGrupo - 1) = CInt(m.Groups(intGrupo).Value)
        Next
        If intPartes(0) < 1753 OrElse intPartes(1) < 1 OrElse intPartes(1) > 12 OrElse intPartes(2) < 1 OrElse
           intPartes(2) > DateTime.DaysInMonth(intPartes(0), intPartes(1)) OrElse intPartes(3) > 23 OrElse intPartes(4) > 59 OrElse intPartes(5) > 59 Then Return strTexto
        Return New DateTime(intPartes(0), intPartes(1), intPartes(2), intPartes(3), intPartes(4), intPartes(5)).ToString(strFormatoFecha, culInv)
    End Function

    Public Shared Function TextoFecha(ByVal datFecha As DateTime) As String
        Return datFecha.ToString(strFormatoFecha, culInv)
    End Function
End Class
