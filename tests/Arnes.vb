'---------------------------------------------------------------
'   Arnés de las pruebas: corre cada prueba en el hilo de las
'   formas y contesta los diálogos que el programa abre, en el
'   orden en que la prueba los espera. Un diálogo que nadie
'   espera se cierra a los 5 segundos y hace fallar la prueba.
'---------------------------------------------------------------
Module Arnes
    Const BINDING As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
    Private colRespuestas As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Private lstInesperados As New List(Of String)
    Private WithEvents tmrRespuestas As New Timer With {.Interval = 100}
    Private intEspera As Integer
    Private intPasadas, intFallidas As Integer
    '
    Sub Probar(ByVal strNombre As String, ByVal prueba As Action)
        colRespuestas.Clear()
        lstInesperados.Clear()
        Try
            prueba()
            If colRespuestas.Count > 0 Then Throw New Exception("no se abrió " & colRespuestas.Peek.Key)
            If lstInesperados.Count > 0 Then Throw New Exception("diálogo inesperado: " & lstInesperados(0))
            intPasadas += 1
            Console.WriteLine("ok    " & strNombre)
        Catch ex As Exception
            intFallidas += 1
            Console.WriteLine("FALLA " & strNombre & ": " & ex.GetBaseException.Message)
        End Try
    End Sub
    '
    Sub Terminar()
        Console.WriteLine(intPasadas & " passed, " & intFallidas & " failed")
        Environment.Exit(If(intFallidas > 0, 1, 0))
    End Sub
    '
    'La siguiente forma de ese tipo que se abra recibe la acción
    Sub Responder(ByVal strForma As String, ByVal accion As Action(Of Form))
        colRespuestas.Enqueue(New KeyValuePair(Of String, Action(Of Form))(strForma, accion))
        tmrRespuestas.Start()
    End Sub
    '
    'Contesta un MessageBox: guarda su texto y pulsa el botón
    Sub ResponderMensaje(ByVal lstTextos As List(Of String), ByVal resultado As DialogResult)
        Responder("MessageBoxForm", Sub(f)
                                        lstTextos.Add(f.Text & ": " & Campo(f, "msgbox_text"))
                                        f.DialogResult = resultado
                                    End Sub)
    End Sub
    '
    'Contesta frmLis_Mensaje: guarda su texto y pulsa Enter
    Sub ResponderAviso(ByVal lstTextos As List(Of String))
        Responder("frmLis_Mensaje", Sub(f)
                                        lstTextos.Add(CType(f, frmLis_Mensaje).lblMsg.Text)
                                        CType(f, frmLis_Mensaje).BtnEnter.PerformClick()
                                    End Sub)
    End Sub
    '
    'Contesta un InputBox con el texto dado
    Sub ResponderClave(ByVal strClave As String)
        Responder("Form", Sub(f)
                              f.Controls.OfType(Of TextBox).First.Text = strClave
                              f.AcceptButton.PerformClick()
                          End Sub)
    End Sub
    '
    Private Sub tmrRespuestas_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrRespuestas.Tick
        Dim frmArriba As Form = Nothing
        For Each frmAbierta As Form In Application.OpenForms
            If frmAbierta.Visible AndAlso frmAbierta.Modal Then frmArriba = frmAbierta
        Next
        If frmArriba Is Nothing Then Exit Sub
        If colRespuestas.Count > 0 AndAlso frmArriba.GetType.Name = colRespuestas.Peek.Key Then
            intEspera = 0
            'Fuera del Tick, para que los diálogos anidados también se contesten
            frmArriba.BeginInvoke(colRespuestas.Dequeue.Value, frmArriba)
        Else
            intEspera += 1
            If intEspera > 50 Then
                intEspera = 0
                lstInesperados.Add(frmArriba.GetType.Name & " " & frmArriba.Text & " " & Campo(frmArriba, "msgbox_text"))
                frmArriba.Close()
            End If
        End If
    End Sub
    '
    'Miembros privados de las formas del programa
    Function Campo(ByVal objeto As Object, ByVal strCampo As String) As Object
        Dim fi As FieldInfo = objeto.GetType.GetField(strCampo, BINDING)
        Return If(fi Is Nothing, Nothing, fi.GetValue(objeto))
    End Function
    '
    Sub Llamar(ByVal objeto As Object, ByVal strMetodo As String, ByVal ParamArray objArgs() As Object)
        objeto.GetType.GetMethod(strMetodo, BINDING).Invoke(objeto, objArgs)
    End Sub
    '
    'Un clic sobre un control que no tiene PerformClick (imagen, grid)
    Sub Clic(ByVal ctl As Control)
        GetType(Control).GetMethod("OnClick", BINDING).Invoke(ctl, New Object() {EventArgs.Empty})
    End Sub
    '
    Sub Afirmar(ByVal bolCondicion As Boolean, ByVal strQue As String)
        If Not bolCondicion Then Throw New Exception(strQue)
    End Sub
    '
    Sub Igual(ByVal esperado As Object, ByVal obtenido As Object, ByVal strQue As String)
        If CStr(esperado) <> CStr(obtenido) Then Throw New Exception(strQue & ": se esperaba «" & CStr(esperado) & "», llegó «" & CStr(obtenido) & "»")
    End Sub
    '
    'Sentencias directas al catálogo, para preparar y revisar datos
    Function Sql(ByVal strSql As String) As Object
        Using cnn As New SqlConnection(modstrcnnBDLis)
            cnn.Open()
            Return New SqlCommand(strSql, cnn).ExecuteScalar
        End Using
    End Function
End Module
