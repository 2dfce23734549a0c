' Report lifecycle states, where Fail is 9 and leaves a gap after Success.
Namespace Reporting
    Public Enum R_eReportStatus
        Created = 0
        Queue = 1
        Running = 2
        Success = 3
        Fail = 9
    End Enum
End Namespace
