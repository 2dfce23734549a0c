Imports CrystalDecisions.CrystalReports.Engine

Namespace Reporting
    Partial Public Class R_CrystalClass
        ''' <summary>
        ''' The report that GetReport loads, fills and exports; closed and disposed when it ends.
        ''' </summary>
        Private _ReportDoc As ReportDocument
    End Class
End Namespace
