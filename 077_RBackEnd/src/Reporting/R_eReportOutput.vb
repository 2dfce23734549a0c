' Lists the two output formats a report can produce: PDF or RPT.
Namespace Reporting
    Public Enum R_eReportOutput
        Pdf
        Rpt
    End Enum
End Namespace
