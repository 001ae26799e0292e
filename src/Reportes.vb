'---------------------------------------------------------------
'   Reportes del sistema. Sus diseños no están en el proyecto:
'   cada uno es sólo el reporte al que frmLis_ImpReportes da datos
'   y parámetros.
'---------------------------------------------------------------
'Lista de espera del día, forma en blanco
Public Class cyrLis
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
'
'Folio del cliente
Public Class cyrFolio
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
'
'Lista de espera del día, grid
Public Class cyrLis2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
