'---------------------------------------------------------------
'   Stand-in for SAP Crystal Reports (CrystalDecisions.*): the
'   engine and viewer types that frmLis_ImpReportes uses. No
'   renderer is rebuilt: a report comes out as plain text, its
'   parameter values and then the rows of its data source. The
'   viewer shows that text; PrintToPrinter appends it to
'   Impresoras\<printer>.txt in the working folder.
'---------------------------------------------------------------
Namespace CrystalDecisions.CrystalReports.Engine
    Public Class ReportClass
        Private datFuente As DataTable
        Private lstParametros As New List(Of String)
        Public ReadOnly Property PrintOptions As New PrintOptions
        '
        Public Sub SetDataSource(ByVal datTabla As DataTable)
            datFuente = datTabla
        End Sub
        '
        Public Sub SetParameterValue(ByVal strNombre As String, ByVal objValor As Object)
            ' The parameter name is ignored in this stub and values are only listed in call order,
            ' unlike Crystal Reports, which sets the named parameter.
            lstParametros.Add(CStr(objValor))
        End Sub
        '
        Public Function Texto() As String
            Dim sbTexto As New System.Text.StringBuilder
            For Each strValor As String In lstParametros
                sbTexto.AppendLine(strValor)
            Next
            If datFuente IsNot Nothing Then
                For Each datRen As DataRow In datFuente.Rows
                    sbTexto.AppendLine(String.Join(" | ", datRen.ItemArray))
                Next
            End If
            Return sbTexto.ToString
        End Function
        '
        Public Sub PrintToPrinter(ByVal intCopias As Integer, ByVal bolIntercalar As Boolean, ByVal intPagIni As Integer, ByVal intPagFin As Integer)
            Dim strImpresora As String = PrintOptions.PrinterName
            If strImpresora = "" Then strImpresora = "Predeterminada"
            IO.Directory.CreateDirectory("Impresoras")
            For intI As Integer = 1 To intCopias
                IO.File.AppendAllText(IO.Path.Combine("Impresoras", strImpresora & ".txt"), Texto() & vbFormFeed)
            Next
        End Sub
    End Class
    '
    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits UserControl
        Private txtReporte As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 10)}
        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property SelectionFormula As String
        Public Property ShowCloseButton As Boolean
        Public Property ShowGroupTreeButton As Boolean
        Public Property ShowRefreshButton As Boolean
        Public Property ViewTimeSelectionFormula As String
        '
        Public Sub New()
            Controls.Add(txtReporte)
        End Sub
        '
        Private objReporte As Object
        Public Property ReportSource As Object
            Get
                Return objReporte
            End Get
            Set(ByVal value As Object)
                objReporte = value
                ' Only a ReportClass can be the source in this stub, while Crystal Reports also
                ' accepts a report file path.
                txtReporte.Text = CType(value, CrystalReports.Engine.ReportClass).Texto().Replace(vbLf, vbCrLf)
            End Set
        End Property
        '
        Public Sub Zoom(ByVal intFactor As Integer)
        End Sub
    End Class
    '
    Public Class PageView
        Inherits Control
    End Class
End Namespace
