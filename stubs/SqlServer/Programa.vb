' Stand-in for Microsoft SQL Server: only the part of TDS that JalviTix's client uses, storing the data in SQLite.
' Usage: SqlServer <data folder> <schema .sql file> [port]

Module Programa
    Function Main(ByVal strArgs As String()) As Integer
        If strArgs.Length < 2 Then
            Console.Error.WriteLine("usage: SqlServer <data folder> <schema .sql file> [port]")
            Return 2
        End If
        Catalogo.strCarpeta = Path.GetFullPath(strArgs(0))
        Catalogo.strEsquema = Path.GetFullPath(strArgs(1))
        Directory.CreateDirectory(Catalogo.strCarpeta)
        Dim intPuerto As Integer = If(strArgs.Length > 2, CInt(strArgs(2)), 1433)

        Dim tcpEscucha As New TcpListener(IPAddress.Loopback, intPuerto)
        tcpEscucha.Start()
        Console.WriteLine("SqlServer listening on 127.0.0.1:" & intPuerto)
        '
        ' One thread per client connection; Catalogo serialises the SQLite work.
        Do
            Dim tcpCliente As TcpClient = tcpEscucha.AcceptTcpClient()
            Dim cnxCliente As New ConexionTds(tcpCliente)
            Dim thrCliente As New Thread(AddressOf cnxCliente.Atender)
            thrCliente.IsBackground = True
            thrCliente.Start()
        Loop
    End Function
End Module
