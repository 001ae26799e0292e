' Shows or prints one of three Crystal reports, chosen on load by the shared value modRep and
' filled from shared values (modDataView, mEmp, mFec, mstrFol, mstrPer) that must be set before
' the form opens. Reports 1 and 3 are bound to a table copied from the shared DataView, while
' report 2 gets only parameters. When mExhRep is "1" the report goes into the viewer; otherwise it
' prints to mNomImp and the form closes.
Option Explicit On

Public Class frmLis_ImpReportes

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Declaraciones"
    ''' <summary>
    ''' One report object per modRep value; only the chosen one is loaded.
    ''' </summary>
    Private cyrReporte1 As New cyrLis
    Dim cyrReporte2 As New cyrFolio
    Dim cyrReporte3 As New cyrLis2
    Dim davCdx As New DataView
    Dim davCdx2 As New DataView
    Dim davCdx3 As New DataView
    Dim davCdx4 As New DataView
    Dim davCdx5 As New DataView
    ''' <summary>
    ''' Rebuilt by Convierte_DataView_en_Tabla each time a data-bound report is shown.
    ''' </summary>
    Dim datTabla As New DataTable
    Dim intI As Int32
    Dim strMon As String
    Dim strReporte As String
    Dim strPF As String
    Dim strPdf As String
    Dim strFecha As String
    Dim strNomCta As String
    Dim strDirSie As String = "\Programas Demo"
#End Region

#Region "Carga_Form"
    Private Sub frmCnt_ImpReportes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Configura las carpetas de acuerdo a la organización de archivos en Windows XP o Windows 7
        strPF = Environment.GetEnvironmentVariable("processor_architecture")
        If strPF = "AMD64" Then
            strPF = Environment.GetEnvironmentVariable("programfiles(x86)")
        Else
            strPF = Environment.GetEnvironmentVariable("programfiles")
        End If

        Cursor.Current = Cursors.WaitCursor
        ExhibeReporte()
        Cursor.Current = Cursors.Default

        Dim redimensionar_objform As New claseResizeForm
        ' Rescales the form's controls using the shared mWidht and mHeight values.
        redimensionar_objform.ResizeForm(Me, mWidht, mHeight)

        Me.CenterToScreen()

        ' Lógica para agregar el icono
        Dim objeto_logoSierra As New claseLogoSierra
        objeto_logoSierra.clase_ExhibeLogo()
        ' A failure to get the logo icon is ignored so the form still opens.
        Try
            Me.Icon = objeto_logoSierra.clase_icon
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Cierra_Form"
    Private Sub frmCnt_ImpReportes_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
    End Sub
#End Region

#Region "ExhibeReporte"
    Private Sub ExhibeReporte()
        Cursor.Current = Cursors.WaitCursor
        ' A modRep outside 1 to 3 leaves the viewer empty with no message.
        Select Case modRep
            Case 1
                Try
                    davCdx = modDataView
                    Convierte_DataView_en_Tabla()
                    cyrReporte1.SetDataSource(datTabla)
                    cyrReporte1.SetParameterValue("NombreEmpresa", mEmp)
                    cyrReporte1.SetParameterValue("Fecha", mFec)
                    If mExhRep = "1" Then
                        CrystalReportViewer1.ReportSource = cyrReporte1
                        CrystalReportViewer1.Zoom(1)
                    Else
                        cyrReporte1.PrintOptions.PrinterName = mNomImp
                        ' One copy, not collated, start and end page 0, which Crystal takes as all
                        ' pages.
                        cyrReporte1.PrintToPrinter(1, False, 0, 0)
                        Me.Close()
                    End If
                Catch ex As Exception
                    ' Inside a VB Catch block the Err object holds the caught exception, so its
                    ' number and description are shown.
                    MessageBox.Show("Error al exhibir reporte:" & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case 2
                Try
                    ' This report has no data source; its text comes only from parameters, e.g.
                    ' mstrFol "15" gives "Folio #  15".
                    cyrReporte2.SetParameterValue("Empresa", mEmp)
                    cyrReporte2.SetParameterValue("Folio", "Folio #  " & mstrFol)
                    cyrReporte2.SetParameterValue("Personas", mstrPer & "  " & "Personas")
                    If mExhRep = "1" Then
                        cyrReporte2.PrintOptions.PrinterName = mNomImp
                        CrystalReportViewer1.ReportSource = cyrReporte2
                        CrystalReportViewer1.Zoom(1)
                    Else
                        cyrReporte2.PrintOptions.PrinterName = mNomImp
                        cyrReporte2.PrintToPrinter(1, False, 0, 0)
                        Me.Close()
                    End If
                Catch ex As Exception
                    MessageBox.Show("Error al exhibir reporte:" & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case 3
                Try
                    davCdx = modDataView
                    Convierte_DataView_en_Tabla()
                    cyrReporte3.SetDataSource(datTabla)
                    cyrReporte3.SetParameterValue("NombreEmpresa", mEmp)
                    cyrReporte3.SetParameterValue("Fecha", mFec)
                    If mExhRep = "1" Then
                        CrystalReportViewer1.ReportSource = cyrReporte3
                        CrystalReportViewer1.Zoom(1)
                    Else
                        cyrReporte3.PrintOptions.PrinterName = mNomImp
                        cyrReporte3.PrintToPrinter(1, False, 0, 0)
                        Me.Close()
                    End If
                Catch ex As Exception
                    MessageBox.Show("Error al exhibir reporte:" & Err.Number & " " & Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region "Crear_Pdf"
    Private Sub Crear_Pdf()
    End Sub
#End Region

#Region "Convierte_DataView_en_Tabla"

    Private Sub Convierte_DataView_en_Tabla()
        ' Clone copies only the columns and constraints, not the rows.
        datTabla = davCdx.Table.Clone

        For intI = 0 To davCdx.Count - 1
            ' Rows are taken through the view, so the table keeps only the rows passing its
            ' filter, in its sort order; a view showing 3 of 10 rows gives a 3-row table.
            datTabla.ImportRow(davCdx.Item(intI).Row)
        Next
    End Sub
#End Region

#Region "ConfiguraFormasCR"

    ''' <summary>
    ''' Hides the viewer's status bar and shrinks the page view's tab headers to one pixel with
    ''' fixed size, so the tabs are effectively invisible.
    ''' </summary>
    Private Sub ConfiguraReporte()

        Dim objControl As Object
        Dim objPageView As CrystalDecisions.Windows.Forms.PageView
        Dim Tabuladores As New TabControl
        Dim pagView As String

        For Each objControl In Me.CrystalReportViewer1.Controls
            pagView = objControl.GetType().Name
            ' Upper-casing makes the type-name match independent of case.
            pagView = UCase(pagView)
            Select Case pagView
                Case "PAGEVIEW"
                    objPageView = objControl
                    ' Relies on the page view's first child being its TabControl.
                    Tabuladores = objPageView.Controls(0)
                Case "STATUSBAR"
                    CType(objControl, StatusBar).Visible = False
            End Select
        Next

        With Tabuladores
            .ItemSize = New Size(0, 1)
            .SizeMode = TabSizeMode.Fixed
            .Appearance = TabAppearance.Buttons
        End With

    End Sub
#End Region

End Class
