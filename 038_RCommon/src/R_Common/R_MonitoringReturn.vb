' Serializable return types for upload monitoring: per-sequence error messages, and step, finish
' and status values.
Namespace R_Common

    <Serializable()>
    Public Structure R_ErrorStatusReturn
        Public SeqNo As Integer
        Public ErrorMessage As String

    End Structure

    <Serializable()>
    Public Structure R_MonitoringReturn
        Public IStep As Integer
        Public lFinish As Integer
        Public ProcessStatus As String

    End Structure

End Namespace
