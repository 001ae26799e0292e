'---------------------------------------------------------------
'   Pruebas de JalviTix, una por tarea del programa y las reglas
'   de que dependen. El catálogo empieza vacío (BDLis.sql).
'---------------------------------------------------------------
Module Pruebas
    ''' <summary>
    ''' Main window shared by every test after AbrirMenu. Tests run in the order Main calls them and
    ''' build on the rows and parameters earlier ones leave. For example, the client registered in
    ''' Registrar_Cliente is still expected by Salir_SinCambios, Cambiar_Cliente and
    ''' Error_YActualizacion.
    ''' </summary>
    Dim frmMenu As frmLis_MenuPrincipal
    'Un servidor que no contesta: nada escucha en el puerto 1
    Const SIN_SERVIDOR As String = "Data Source=127.0.0.1,1;User ID=sa;Password=;Initial Catalog=BDLis;POOLING=FALSE"
    '
    <STAThread>
    Sub Main()
        ' Each Probar runs one test synchronously on this STA thread, and the dialogs it opens are
        ' answered from the harness queue. Moving a call changes the data the following tests
        ' start from.
        frmMenu = AbrirMenu()
        Probar("Minutos de espera y promedio del día; Timer2 los refresca", AddressOf Espera_YPromedio)
        Probar("Registrar: nombre, personas y teléfono llegan al grid de hoy", AddressOf Registrar_Cliente)
        Probar("Salir en cada diálogo deja la lista igual", AddressOf Salir_SinCambios)
        Probar("Enter vacío avisa y deja el diálogo abierto", AddressOf Enter_Vacio)
        Probar("Asignar mesa: Sí la asigna, No cancela; la lista del día los lee", AddressOf Asignar_Mesa)
        Probar("Cambiar nombre, personas y teléfono del cliente seleccionado", AddressOf Cambiar_Cliente)
        Probar("Folio impreso al registrar y desde el botón; bandera 3 lo bloquea", AddressOf Imprimir_Folio)
        Probar("Lista del día: totales, columnas e impresión", AddressOf Lista_DelDia)
        Probar("WhatsApp: envío, prueba, teléfono vacío, limpiar y clave local", AddressOf Enviar_WhatsApp)
        Probar("Parámetros: se guardan, vuelven a mostrarse y cambian la contraseña", AddressOf Guardar_Parametros)
        Probar("Una sentencia que falla llega como el error que se muestra; la actualización lo repara", AddressOf Error_YActualizacion)
        Probar("Borrar registros de años anteriores", AddressOf Borrar_Anteriores)
        Probar("Inicializar la base de datos", AddressOf Inicializar_Base)
        Probar("frmLis_AsignarNomPerTel abre", AddressOf Abrir_NomPerTel)
        ' The menu must be closed before the startup test, whose last check wants every form in
        ' Application.OpenForms disposed.
        frmMenu.Close()
        'El inicio va al final: al terminar, el programa deja la aplicación cerrada
        Probar("Inicio sin licencia: avisa y termina", AddressOf Inicio_SinLicencia)
        ' Terminar prints the totals and ends the process with exit code 1 if any test failed, 0
        ' otherwise.
        Terminar()
    End Sub
    '
    '---------------------------------------------------------------
    '   Ayudas
    '---------------------------------------------------------------
    'La ventana principal, detrás de la revisión de la licencia
    Function AbrirMenu() As frmLis_MenuPrincipal
        Dim frm As New frmLis_MenuPrincipal
        ' Detaches the Form1_Load handler by name through reflection, so Show runs without the
        ' form's own Load logic. CreateDelegate throws if no method of that name exists. The
        ' startup steps are then called one by one below.
        GetType(Form).GetEvent("Load").RemoveEventHandler(frm, [Delegate].CreateDelegate(GetType(EventHandler), frm, "Form1_Load"))
        ' Both connection strings point at the local server on its default port. With
        ' POOLING=FALSE every Open makes its own connection instead of reusing a pooled one.
        modstrcnnBDPdv = "Data Source=127.0.0.1;User ID=sa;Password=;Initial Catalog=BDLis;POOLING=FALSE"
        modstrcnnBDLis = modstrcnnBDPdv
        mVer = 1
        frm.Show()
        ' Private methods are invoked by name through Llamar. A misspelt or renamed step makes
        ' GetMethod return Nothing, and the call then throws.
        For Each strPaso As String In {"Leer_Parametros", "Exhibir_Grid", "Asignar_ParametrosDgv", "Verifica_Version", "Calcular_Totales"}
            Llamar(frm, strPaso)
        Next
        Return frm
    End Function
    '
    Sub Boton(ByVal frm As Form, ByVal strBoton As String)
        ' Searches child controls recursively and takes the first match. A missing name throws an
        ' index error, and a control that is not a Button throws an invalid cast.
        CType(frm.Controls.Find(strBoton, True)(0), Button).PerformClick()
    End Sub
    '
    'Pulsa las teclas de la pantalla, una por carácter, y luego Enter
    Sub Teclear(ByVal frm As Form, ByVal strTexto As String)
        ' Only buttons placed directly in Panel1 count as keys. Each character must equal some
        ' key's Text exactly, or First throws; a space goes through btnBarra instead. For example,
        ' "LA X" clicks L, A, btnBarra and X, then btnEnter.
        Dim lstBotones = frm.Controls.Find("Panel1", False)(0).Controls.OfType(Of Button)()
        For Each chrTecla As Char In strTexto
            If chrTecla = " "c Then
                Boton(frm, "btnBarra")
            Else
                lstBotones.First(Function(b) b.Text = chrTecla).PerformClick()
            End If
        Next
        Boton(frm, "btnEnter")
    End Sub
    '
    Sub Registrar(ByVal strNom As String, ByVal strPer As String, ByVal strTel As String)
        ' The three answers are queued in the order the dialogs open. The click blocks until the
        ' last dialog closes, and an answer left unused makes Probar fail the test.
        Responder("frmLis_AsignarNombre", Sub(f) Teclear(f, strNom))
        Responder("frmLis_AsignarPersonas", Sub(f) Teclear(f, strPer))
        Responder("frmLis_AsignarTelefono", Sub(f) Teclear(f, strTel))
        frmMenu.RegistrarToolStripButton.PerformClick()
    End Sub
    '
    Function Renglon(ByVal strNom As String) As DataGridViewRow
        ' Matches the trimmed Nom cell exactly and returns Nothing when no row has it. Callers
        ' that index the result, such as Seleccionar, then throw.
        Return frmMenu.grdCli.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) r.Cells("Nom").Value.Trim = strNom)
    End Function
    '
    Sub Seleccionar(ByVal strNom As String)
        ' Setting CurrentCell does not raise Click, so Clic invokes OnClick to run the grid's
        ' click handler as a user's click would.
        frmMenu.grdCli.CurrentCell = Renglon(strNom).Cells("Nom")
        Clic(frmMenu.grdCli)
    End Sub
    '
    'Abre los parámetros con el logo, aplica el cambio y guarda
    Sub Configurar(ByVal cambio As Action(Of frmLis_ManParametros))
        ' Clicking the logo first asks for the password in an InputBox and then opens the
        ' parameters form, so the password answer must be queued ahead of the form's answer.
        ResponderClave(mPsw)
        Responder("frmLis_ManParametros", Sub(f)
                                              cambio(f)
                                              ' Saving happens inside the modal form, and Close
                                              ' hands control back to the logo click.
                                              CType(f, frmLis_ManParametros).GuardarToolStripButton.PerformClick()
                                              f.Close()
                                          End Sub)
        Clic(frmMenu.PicLogo)
    End Sub
    '
    Function Leer(ByVal strArchivo As String) As String
        ' Returns an empty string for a missing file, so Contains, EndsWith and Split work before
        ' anything has been printed or sent.
        Return If(IO.File.Exists(strArchivo), IO.File.ReadAllText(strArchivo), "")
    End Function
    '
    Function Cuenta(ByVal strWhere As String) As Integer
        ' strWhere is pasted into the statement as is, and the scalar result is converted to
        ' Integer on return.
        Return Sql("SELECT COUNT(*) FROM LisCdx WHERE " & strWhere)
    End Function
    '
    '---------------------------------------------------------------
    '   Pruebas
    '---------------------------------------------------------------
    Sub Inicio_SinLicencia()
        Dim lstMsg As New List(Of String)
        ' Two message boxes are expected in this order: one containing "Licencia temporal." and
        ' then the "Acceso no autorizado..." notice. Any other modal dialog would be closed by the
        ' harness and fail the test.
        ResponderMensaje(lstMsg, DialogResult.OK)
        ResponderMensaje(lstMsg, DialogResult.OK)
        ' Control comes back here only once the application's message loop has ended, so the
        ' checks below see the state it leaves.
        JalviTix.My.MyApplication.Main(New String() {})
        Igual(2, lstMsg.Count, "avisos")
        Afirmar(lstMsg(0).Contains("Licencia temporal.") AndAlso lstMsg(1).StartsWith("Acceso no autorizado..."), "sin aviso de licencia: " & String.Join(" / ", lstMsg))
        ' All is true for an empty collection, so the check passes whether the closed forms were
        ' removed from OpenForms or are still listed as disposed.
        Afirmar(Application.OpenForms.Cast(Of Form).All(Function(f) f.IsDisposed), "la ventana sigue abierta")
    End Sub
    '
    Sub Espera_YPromedio()
        Dim strHoy As String = Format(Now, "yyyyMMdd")
        ' Inserts a waiting row (status '0') that arrived two minutes ago with 0 in its minutes
        ' column. The Esp cell must still read 2, so the grid takes the wait from the arrival
        ' time. Igual compares string forms.
        Sql("INSERT INTO LisCdx VALUES (0,'TARDE','" & Format(Now.AddMinutes(-2), "yyyyMMdd HH:mm:ss") & "',NULL,'0',2,0,'1')")
        Llamar(frmMenu, "Exhibir_Grid")
        Igual("2", Renglon("TARDE").Cells("Esp").Value, "minutos de espera")
        Igual("1", frmMenu.lblReg.Text, "clientes en espera")
        ' Adds three seated rows (status '1') for today with 10, 20 and 46 minutes. Their average
        ' is 76 / 3 = 25.33, shown as "25.3". Counting the waiting row too would give 76 / 4 = 19.
        For Each intMin As Integer In {10, 20, 46}
            Sql("INSERT INTO LisCdx VALUES (0,'SENTADO','" & strHoy & " 00:01','" & strHoy & " 00:01','1',2," & intMin & ",'1')")
        Next
        'Sin servidor el refresco no termina el programa; al volver, el promedio se repone
        modstrcnnBDLis = SIN_SERVIDOR
        ' The first tick runs against a port where nothing listens. Finally restores the
        ' connection string even if the invoked tick throws, and the second tick must put the
        ' average back.
        Try
            Llamar(frmMenu, "Timer2_Tick", Nothing, EventArgs.Empty)
        Finally
            modstrcnnBDLis = modstrcnnBDPdv
        End Try
        Llamar(frmMenu, "Timer2_Tick", Nothing, EventArgs.Empty)
        Igual("25.3", frmMenu.lblPrm.Text, "promedio")
        ' Removing the waiting row leaves no client waiting, so Registrar_Cliente can expect
        ' exactly one after it adds its own. The seated rows stay.
        Sql("DELETE FROM LisCdx WHERE LisCdx_Nom = 'TARDE'")
        Llamar(frmMenu, "Exhibir_Grid")
    End Sub
    '
    Sub Registrar_Cliente()
        Registrar("ANA LOPEZ", "4", "6861234567")
        Dim ren As DataGridViewRow = Renglon("ANA LOPEZ")
        Afirmar(ren IsNot Nothing, "no está en el grid")
        ' The folio in the new row must equal the LisPrm_Fol counter read after registering.
        ' Because Igual compares string forms, the number and the cell text match.
        Igual(Sql("SELECT LisPrm_Fol FROM LisPrm"), ren.Cells("Fol").Value, "folio")
        Igual(4, ren.Cells("Per").Value, "personas")
        Igual("6861234567", ren.Cells("Tel").Value.Trim, "teléfono")
        Igual("1", frmMenu.lblReg.Text, "clientes en espera")
    End Sub
    '
    Sub Salir_SinCambios()
        ' Records the folio counter and the row count, so the aborted flows below can be shown to
        ' change neither.
        Dim intFol As Integer = Sql("SELECT LisPrm_Fol FROM LisPrm")
        Dim intCdx As Integer = Cuenta("1=1")
        ' btnSalir is pressed in turn at the name, persons and phone dialogs, then at the table
        ' dialog. No answer is queued for a later dialog, so if one opened, the harness would
        ' close it and the test would fail.
        Responder("frmLis_AsignarNombre", Sub(f) Boton(f, "btnSalir"))
        frmMenu.RegistrarToolStripButton.PerformClick()
        Responder("frmLis_AsignarNombre", Sub(f) Teclear(f, "X"))
        Responder("frmLis_AsignarPersonas", Sub(f) Boton(f, "btnSalir"))
        frmMenu.RegistrarToolStripButton.PerformClick()
        Responder("frmLis_AsignarNombre", Sub(f) Teclear(f, "X"))
        Responder("frmLis_AsignarPersonas", Sub(f) Teclear(f, "1"))
        Responder("frmLis_AsignarTelefono", Sub(f) Boton(f, "btnSalir"))
        frmMenu.RegistrarToolStripButton.PerformClick()
        Seleccionar("ANA LOPEZ")
        Responder("frmLis_Asignar", Sub(f) Boton(f, "btnSalir"))
        frmMenu.AsignarMesasToolStripButton.PerformClick()
        Igual(intFol, Sql("SELECT LisPrm_Fol FROM LisPrm"), "folio")
        Igual(intCdx, Cuenta("1=1"), "registros")
        Igual(1, Cuenta("LisCdx_Nom = 'ANA LOPEZ' AND LisCdx_Sta = '0'"), "cliente en espera")
    End Sub
    '
    Sub Enter_Vacio()
        Dim lstAvisos As New List(Of String)
        Dim bolAbierto As Boolean
        Responder("frmLis_AsignarNombre", Sub(f) Teclear(f, "X"))
        ' Enter with nothing typed must raise frmLis_Mensaje and leave the persons dialog open,
        ' since the next queued answer is again for frmLis_AsignarPersonas. The phone dialog
        ' repeats the same pattern.
        Responder("frmLis_AsignarPersonas", Sub(f) Boton(f, "btnEnter"))
        ResponderAviso(lstAvisos)
        Responder("frmLis_AsignarPersonas", Sub(f) Teclear(f, "2"))
        Responder("frmLis_AsignarTelefono", Sub(f) Boton(f, "btnEnter"))
        ResponderAviso(lstAvisos)
        ' This answer running at all proves the phone dialog survived the empty Enter. btnSalir
        ' then leaves without registering.
        Responder("frmLis_AsignarTelefono", Sub(f)
                                                bolAbierto = True
                                                Boton(f, "btnSalir")
                                            End Sub)
        frmMenu.RegistrarToolStripButton.PerformClick()
        Igual("Debe asignar el número de personas|Debe asignar un teléfono", String.Join("|", lstAvisos), "avisos")
        Afirmar(bolAbierto, "el diálogo se cerró")
    End Sub
    '
    Sub Asignar_Mesa()
        Registrar("LUIS", "2", "111")
        Registrar("EVA", "3", "222")
        Seleccionar("LUIS")
        ' btnSi seats the first client and btnNo cancels the second. Either way the row must leave
        ' the waiting grid.
        Responder("frmLis_Asignar", Sub(f) Boton(f, "btnSi"))
        frmMenu.AsignarMesasToolStripButton.PerformClick()
        Seleccionar("EVA")
        Responder("frmLis_Asignar", Sub(f) Boton(f, "btnNo"))
        frmMenu.AsignarMesasToolStripButton.PerformClick()
        Afirmar(Renglon("LUIS") Is Nothing AndAlso Renglon("EVA") Is Nothing, "siguen en espera")
        Dim lstAvisos As New List(Of String)
        ' With both rows gone the test expects nothing selected, so the button must warn instead
        ' of opening frmLis_Asignar.
        ResponderAviso(lstAvisos)
        frmMenu.AsignarMesasToolStripButton.PerformClick()
        Igual("Debe seleccionar un folio", lstAvisos(0), "aviso sin selección")
        'La lista del día los lee ya sentados
        Dim lstNombres As New List(Of String)
        Responder("frmLis_ConLisEsp", Sub(f)
                                          ' davPdv is a private field read through Campo. A
                                          ' cancelled client must appear with the prefix
                                          ' "Cancelado - ".
                                          For Each drv As DataRowView In CType(Campo(f, "davPdv"), DataView)
                                              lstNombres.Add(drv("aNom").Trim)
                                          Next
                                          f.Close()
                                      End Sub)
        frmMenu.ListaDeEsperaToolStripButton.PerformClick()
        Afirmar(lstNombres.Contains("LUIS") AndAlso lstNombres.Contains("Cancelado - EVA"), "lista del día: " & String.Join(", ", lstNombres))
    End Sub
    '
    Sub Cambiar_Cliente()
        Dim strAntes As New List(Of String)
        Seleccionar("ANA LOPEZ")
        ' Typing " Z" appends to the name the dialog opens with, so from here on the row is found
        ' under the longer name.
        Responder("frmLis_AsignarNombre", Sub(f) Teclear(f, " Z"))
        frmMenu.ModificarNomToolStripButton.PerformClick()
        Seleccionar("ANA LOPEZ Z")
        Responder("frmLis_AsignarPersonas", Sub(f)
                                                strAntes.Add(f.Controls.Find("txtPer", True)(0).Text)
                                                ' The dialog must open holding the current value,
                                                ' "4". btnBack removes one character before "6" is
                                                ' typed, giving 6. In the same way, the phone
                                                ' "6861234567" loses its last digit and gains "9",
                                                ' giving "6861234569".
                                                Boton(f, "btnBack")
                                                Teclear(f, "6")
                                            End Sub)
        frmMenu.ModificarPerToolStripButton.PerformClick()
        Seleccionar("ANA LOPEZ Z")
        Responder("frmLis_AsignarTelefono", Sub(f)
                                                strAntes.Add(f.Controls.Find("txtTel", True)(0).Text)
                                                Boton(f, "btnBack")
                                                Teclear(f, "9")
                                            End Sub)
        frmMenu.ModificarTelToolStripButton.PerformClick()
        Igual("4|6861234567", String.Join("|", strAntes), "valores al abrir")
        Dim ren As DataGridViewRow = Renglon("ANA LOPEZ Z")
        Igual(6, ren.Cells("Per").Value, "personas")
        Igual("6861234569", ren.Cells("Tel").Value.Trim, "teléfono")
        'Un teléfono escrito con el teclado, con guión
        Seleccionar("ANA LOPEZ Z")
        Responder("frmLis_AsignarTelefono", Sub(f)
                                                ' Text written straight into txtTel, without the
                                                ' keypad, must be stored as typed, dash included.
                                                f.Controls.Find("txtTel", True)(0).Text = "686-1234569"
                                                Boton(f, "btnEnter")
                                            End Sub)
        frmMenu.ModificarTelToolStripButton.PerformClick()
        Igual("686-1234569", Renglon("ANA LOPEZ Z").Cells("Tel").Value.Trim, "teléfono con guión")
        Dim lstAvisos As New List(Of String)
        ' The test expects the selection to be gone after the phone change, so the persons change
        ' must warn.
        ResponderAviso(lstAvisos)
        frmMenu.ModificarPerToolStripButton.PerformClick()
        Igual("Debe seleccionar un folio", lstAvisos(0), "aviso sin selección")
    End Sub
    '
    Sub Imprimir_Folio()
        ' The asserts read Impresoras/TICKETS.txt after the route is set to TICKETS, so printed
        ' output is expected in that file.
        Configurar(Sub(f)
                       f.chkImpFol.Checked = True
                       f.txtRuta.Text = "TICKETS"
                   End Sub)
        Registrar("ROSA", "5", "333")
        Dim strFol As String = Sql("SELECT LisPrm_Fol FROM LisPrm")
        Dim strTicket As String = Leer("Impresoras/TICKETS.txt")
        ' The two spaces after "Folio #" and before "Personas" are part of the expected ticket
        ' text.
        Afirmar(strTicket.Contains("Folio #  " & strFol) AndAlso strTicket.Contains("5  Personas"), "ticket: " & strTicket)
        'Bandera 3: no se imprime el folio seleccionado
        Configurar(Sub(f)
                       f.chkImpFol.Checked = False
                       f.chkNoImp.Checked = True
                   End Sub)
        Seleccionar("ROSA")
        Dim lstAvisos As New List(Of String)
        ResponderAviso(lstAvisos)
        frmMenu.ImprimirToolStripButton.PerformClick()
        Igual("Opción no autorizada", lstAvisos(0), "aviso")
        'Sin bandera 3 se imprime; con bandera 1 se muestra en pantalla
        Configurar(Sub(f) f.chkNoImp.Checked = False)
        Seleccionar("ROSA")
        frmMenu.ImprimirToolStripButton.PerformClick()
        ' Counting form feeds counts tickets: the one printed at registration plus this reprint
        ' make 2. The ticket refused under flag 3 adds none.
        Igual(2, Leer("Impresoras/TICKETS.txt").Split(vbFormFeed).Length - 1, "tickets impresos")
        ' chkExhNot shows the ticket in frmLis_ImpReportes instead of printing it, so the count
        ' must stay at 2. The flag is cleared at the end so later tests print again.
        Configurar(Sub(f) f.chkExhNot.Checked = True)
        Dim strPantalla As String = ""
        Responder("frmLis_ImpReportes", Sub(f)
                                            strPantalla = CType(f, frmLis_ImpReportes).CrystalReportViewer1.Controls(0).Text
                                            f.Close()
                                        End Sub)
        Seleccionar("ROSA")
        frmMenu.ImprimirToolStripButton.PerformClick()
        Afirmar(strPantalla.Contains("Folio #  " & strFol), "pantalla: " & strPantalla)
        Igual(2, Leer("Impresoras/TICKETS.txt").Split(vbFormFeed).Length - 1, "tickets impresos")
        Configurar(Sub(f) f.chkExhNot.Checked = False)
    End Sub
    '
    Sub Lista_DelDia()
        Dim strAyer As String = Format(Today.AddDays(-1), "yyyyMMdd")
        Dim intI As Integer = 0
        Dim strCnn As String = modstrcnnBDLis
        ' Seeds three seated rows for yesterday, ids 1 to 3, at 11:05, 12:05 and 13:05 with 46, 10
        ' and 20 minutes. The waiting row added next must be left out of the day's totals and
        ' printout.
        For Each intMin As Integer In {46, 10, 20}
            intI += 1
            Sql("INSERT INTO LisCdx VALUES (" & intI & ",'AYER " & intI & "','" & strAyer & " 1" & intI & ":05','" & strAyer & " 1" & intI & ":05','1',2," & intMin & ",'1')")
        Next
        Sql("INSERT INTO LisCdx VALUES (9,'ESPERA AYER','" & strAyer & " 13:00','" & strAyer & " 13:00','0',2,0,'1')")
        Dim lstCeldas As New List(Of String)
        Dim lstMsg As New List(Of String)
        'Se abre desde los parámetros; cambia de fecha e imprime (bandera 4 en 0: grid)
        ResponderClave(mPsw)
        ' The queue follows the nesting: password, then the parameters form, then the list it
        ' opens from inside itself. The harness can answer the nested dialog because each answer
        ' runs through BeginInvoke.
        Responder("frmLis_ManParametros", Sub(f)
                                              CType(f, frmLis_ManParametros).ListaDeEsperaToolStripButton.PerformClick()
                                              f.Close()
                                          End Sub)
        Responder("frmLis_ConLisEsp", Sub(f)
                                          Dim frm As frmLis_ConLisEsp = f
                                          frm.dtpFec.Value = Today.AddDays(-1)
                                          ' The first row must read "1 11:05 46 AYER 1", from
                                          ' columns 0, 2, 3 and 5. The totals "3 10 46 25.3" are
                                          ' count, minimum, maximum and 76 / 3; the count is 3,
                                          ' not 4, because the waiting row is ignored.
                                          lstCeldas.Add(frm.grdPdv(0, 0) & " " & frm.grdPdv(0, 2) & " " & frm.grdPdv(0, 3) & " " & frm.grdPdv(0, 5).Trim)
                                          lstCeldas.Add(frm.lblFol.Text & " " & frm.lblMin.Text & " " & frm.lblMax.Text & " " & frm.lblPrm.Text)
                                          frm.ImprimirToolStripButton.PerformClick()
                                          ' Two days back has no rows, so the labels must read 0 0
                                          ' 0 with an empty average.
                                          frm.dtpFec.Value = Today.AddDays(-2)
                                          lstCeldas.Add(frm.lblFol.Text & " " & frm.lblMin.Text & " " & frm.lblMax.Text & " " & frm.lblPrm.Text)
                                          'Sin servidor, cambiar la fecha muestra el error y la forma sigue
                                          ResponderMensaje(lstMsg, DialogResult.OK)
                                          ' Both strings point at the dead port and are restored
                                          ' from strCnn in Finally, even if the date change
                                          ' throws. Exactly one error box is expected, and the
                                          ' labels must keep 0 0 0.
                                          modstrcnnBDPdv = SIN_SERVIDOR
                                          modstrcnnBDLis = SIN_SERVIDOR
                                          Try
                                              frm.dtpFec.Value = Today
                                          Finally
                                              modstrcnnBDPdv = strCnn
                                              modstrcnnBDLis = strCnn
                                          End Try
                                          lstCeldas.Add(frm.lblFol.Text & " " & frm.lblMin.Text & " " & frm.lblMax.Text & " " & frm.lblPrm.Text)
                                          f.Close()
                                      End Sub)
        Clic(frmMenu.PicLogo)
        Igual("1 11:05 46 AYER 1|3 10 46 25.3|0 0 0 |0 0 0 ", String.Join("|", lstCeldas), "grid y totales")
        Igual(1, lstMsg.Count, "errores sin servidor")
        Dim strLista As String = Leer("Impresoras/TICKETS.txt")
        ' The printed list must include yesterday's seated rows and leave out the waiting one.
        Afirmar(strLista.Contains("Lista de Espera del día") AndAlso strLista.Contains("AYER 3") AndAlso Not strLista.Contains("ESPERA AYER"), "lista impresa: " & strLista)
        'Bandera 4: la forma en blanco sale por la misma impresora
        Configurar(Sub(f) f.chkTipImp.Checked = True)
        ' With chkTipImp set, this second print goes to the same file. Split on the title then
        ' yields 3 pieces, meaning 2 lists.
        Responder("frmLis_ConLisEsp", Sub(f)
                                          CType(f, frmLis_ConLisEsp).ImprimirToolStripButton.PerformClick()
                                          f.Close()
                                      End Sub)
        frmMenu.ListaDeEsperaToolStripButton.PerformClick()
        Configurar(Sub(f) f.chkTipImp.Checked = False)
        Igual(2, Split(Leer("Impresoras/TICKETS.txt"), "Lista de Espera del día").Length - 1, "listas impresas")
    End Sub
    '
    Sub Enviar_WhatsApp()
        ' Sends are appended to WhatsApp.txt as Para, Asunto and Mensaje lines ending in LF, with
        ' "+" before the number. mAsunto and mMensaje are the current global texts.
        frmMenu.txtTel.Text = "6861234567"
        frmMenu.WhatsAppToolStripButton1.PerformClick()
        Afirmar(Leer("WhatsApp.txt").Contains("Para: +6861234567" & vbLf & "Asunto: " & mAsunto & vbLf & "Mensaje: " & mMensaje & vbLf), "envío: " & Leer("WhatsApp.txt"))
        frmMenu.WhatsAppPruebaToolStripButton1.PerformClick()
        ' The test send uses a fixed subject, text and reply-to line, and ends with an empty
        ' attachment line and a blank line.
        Afirmar(Leer("WhatsApp.txt").EndsWith("Para: +6861234567" & vbLf & "Asunto: Envío de prueba." & vbLf & "Mensaje: Mensaje de prueba." & vbLf & "Responder a: +5210000000000" & vbLf & "Adjunto: " & vbLf & vbLf), "prueba: " & Leer("WhatsApp.txt"))
        Dim strEnviados As String = Leer("WhatsApp.txt")
        ' After btnLimpiar empties the phone, sending must warn and leave WhatsApp.txt exactly as
        ' it was.
        frmMenu.btnLimpiar.PerformClick()
        Dim lstAvisos As New List(Of String)
        ResponderAviso(lstAvisos)
        frmMenu.WhatsAppToolStripButton1.PerformClick()
        Igual("Debe ingresar un teléfono", lstAvisos(0), "aviso")
        Igual(strEnviados, Leer("WhatsApp.txt"), "enviados")
        ' PictureBox1 must fill the emptied phone box with mCveLoc, but keep a number already
        ' typed, such as "55".
        Clic(frmMenu.PictureBox1)
        Igual(mCveLoc, frmMenu.txtTel.Text, "clave local")
        frmMenu.txtTel.Text = "55"
        Clic(frmMenu.PictureBox1)
        Igual("55", frmMenu.txtTel.Text, "teléfono escrito")
    End Sub
    '
    Sub Guardar_Parametros()
        Dim lstMsg As New List(Of String)
        ' A wrong password gives one message box, recorded as title, colon and text.
        ResponderClave("mal")
        ResponderMensaje(lstMsg, DialogResult.OK)
        Clic(frmMenu.PicLogo)
        Igual("No autorizado...: Contraseña inválida", lstMsg(0), "contraseña equivocada")
        ' Saves new company, subject, message, local code and password. Reopening must then accept
        ' "77", showing that the password changed. The TICKETS route set by Imprimir_Folio must
        ' still be there.
        Configurar(Sub(f)
                       f.txtEmp.Text = "LA FONDA"
                       f.txtAsunto.Text = "Pase a su mesa."
                       f.txtMensaje.Text = "Gracias."
                       f.txtCveLoc.Text = "52"
                       f.txtPsw.Text = "77"
                   End Sub)
        Dim strMostrado As String = ""
        ResponderClave("77")
        Responder("frmLis_ManParametros", Sub(f)
                                              Dim frm As frmLis_ManParametros = f
                                              strMostrado = String.Join("|", frm.txtEmp.Text, frm.txtRuta.Text, frm.txtAsunto.Text, frm.txtMensaje.Text, frm.txtCveLoc.Text, frm.txtPsw.Text)
                                              f.Close()
                                          End Sub)
        Clic(frmMenu.PicLogo)
        Igual("LA FONDA|TICKETS|Pase a su mesa.|Gracias.|52|77", strMostrado, "parámetros")
    End Sub
    '
    Sub Error_YActualizacion()
        ' Dropping the view makes Exhibir_Grid fail. The error must reach the user as a message
        ' box starting "Error: " and naming vwCdx.
        Sql("DROP VIEW vwCdx")
        Dim lstMsg As New List(Of String)
        ResponderMensaje(lstMsg, DialogResult.OK)
        Llamar(frmMenu, "Exhibir_Grid")
        Afirmar(lstMsg(0).StartsWith("Error: ") AndAlso lstMsg(0).Contains("vwCdx"), "error: " & lstMsg(0))
        ' Deleting the version file makes Verifica_Version run the update. The update must write
        ' "1" as the file's first line and bring the grid back.
        IO.File.Delete("C:/SierraDocs/VersionLis")
        Llamar(frmMenu, "Verifica_Version")
        Igual("1", IO.File.ReadAllLines("C:/SierraDocs/VersionLis")(0), "versión")
        Llamar(frmMenu, "Exhibir_Grid")
        Afirmar(Renglon("ANA LOPEZ Z") IsNot Nothing, "grid después de actualizar")
    End Sub
    '
    Sub Borrar_Anteriores()
        ' A row dated 2020 is the only one expected to go. intEsteAnio counts all the others,
        ' which must all survive.
        Sql("INSERT INTO LisCdx VALUES (7,'VIEJO','20200105 10:00','20200105 10:00','1',2,5,'1')")
        Dim intEsteAnio As Integer = Cuenta("LisCdx_Nom <> 'VIEJO'")
        Dim lstMsg As New List(Of String)
        ResponderClave(mPsw)
        ' All answers for the three Borrar clicks are queued before the first click, in the order
        ' the dialogs appear. The first password, mPsw plus the day, is refused. The next attempt
        ' uses mPsw plus month and day, answered No; the last uses the same with Yes and a final
        ' OK. Month and day are joined without padding, so on 5 March the suffix is "35".
        Responder("frmLis_ManParametros", Sub(f)
                                              ResponderClave(mPsw & Today.Day)
                                              ResponderMensaje(lstMsg, DialogResult.OK)
                                              ResponderClave(mPsw & Today.Month & Today.Day)
                                              ResponderMensaje(lstMsg, DialogResult.No)
                                              CType(f, frmLis_ManParametros).BorrarToolStripButton1.PerformClick()
                                              CType(f, frmLis_ManParametros).BorrarToolStripButton1.PerformClick()
                                              ResponderClave(mPsw & Today.Month & Today.Day)
                                              ResponderMensaje(lstMsg, DialogResult.Yes)
                                              ResponderMensaje(lstMsg, DialogResult.OK)
                                              CType(f, frmLis_ManParametros).BorrarToolStripButton1.PerformClick()
                                              f.Close()
                                          End Sub)
        Clic(frmMenu.PicLogo)
        ' Four boxes are expected: the invalid password, the first confirmation (naming 1 record,
        ' answered No), the second confirmation, and "Registros borrados.".
        Igual(4, lstMsg.Count, "mensajes")
        Afirmar(lstMsg(0).EndsWith("Contraseña inválida") AndAlso lstMsg(1).Contains("Este proceso borrará 1 registros.") AndAlso lstMsg(3).EndsWith("Registros borrados."), String.Join(" / ", lstMsg))
        Igual(0, Cuenta("LisCdx_Nom = 'VIEJO'"), "registro viejo")
        Igual(intEsteAnio, Cuenta("1=1"), "registros de este año")
    End Sub
    '
    Sub Inicializar_Base()
        ' The log lives under the current drive: the first two characters of the current
        ' directory, such as "C:", followed by /DemoDocs/Bitacoras. The folder is created first so
        ' the log can be written.
        Dim strBitacora As String = Mid(CurDir(), 1, 2) & "/DemoDocs/Bitacoras/Bitacora_Lis.log"
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(strBitacora))
        Dim intTodos As Integer = Cuenta("1=1")
        Dim lstMsg As New List(Of String)
        ResponderClave(mPsw)
        Responder("frmLis_ManParametros", Sub(f)
                                              ' Here the password is mPsw plus the day only. The
                                              ' first attempt is refused with No, and the row
                                              ' count is checked while the parameters form is
                                              ' still open. The second attempt then answers Yes
                                              ' and OK.
                                              ResponderClave(mPsw & Today.Day)
                                              ResponderMensaje(lstMsg, DialogResult.No)
                                              Clic(CType(f, frmLis_ManParametros).PicLogo)
                                              Igual(intTodos, Cuenta("1=1"), "registros tras No")
                                              ResponderClave(mPsw & Today.Day)
                                              ResponderMensaje(lstMsg, DialogResult.Yes)
                                              ResponderMensaje(lstMsg, DialogResult.OK)
                                              Clic(CType(f, frmLis_ManParametros).PicLogo)
                                              f.Close()
                                          End Sub)
        Clic(frmMenu.PicLogo)
        ' lstMsg(1) is the confirmation answered Yes, and it must state the full row count.
        Afirmar(lstMsg(1).Contains("Este proceso borrará " & intTodos & " registros."), String.Join(" / ", lstMsg))
        Igual(0, Cuenta("1=1"), "registros")
        Afirmar(Leer(strBitacora).Contains("Se inicializó Base de datos. Fueron borrados " & intTodos & " registros."), "bitácora: " & Leer(strBitacora))
    End Sub
    '
    Sub Abrir_NomPerTel()
        Dim bolAbierta As Boolean
        Responder("frmLis_AsignarNomPerTel", Sub(f)
                                                 bolAbierta = True
                                                 Boton(f, "btnSalir")
                                             End Sub)
        ' The form is created and shown directly, not through a menu button. Its answer only
        ' records that it opened and leaves with btnSalir.
        Call New frmLis_AsignarNomPerTel().ShowDialog()
        Afirmar(bolAbierta, "no abrió")
    End Sub
End Module
