' Urgent has the higher value, so ordering by value puts it above Normal.
Namespace Reporting
    Public Enum R_eReportPriority
        Urgent = 2
        Normal = 1
    End Enum
End Namespace
