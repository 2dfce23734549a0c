''' <summary>
''' Serializable grid row of period, department and last-number values.
''' </summary>
<Serializable()>
Public Class GSM01010DocNumGridDTO
    Inherits R_BackEnd.R_DTOBase

    Public Property cPeriodNo As String
    Public Property cDeptCode As String
    Public Property iLastNumber As Integer
    Public Property cDeptName As String
    ''' <summary>
    ''' Year is carried both as text and as an Integer, and nothing here keeps the two in step.
    ''' </summary>
    Public Property cYear As String
    Public Property iYear As Integer
    Public Property CPROPERTY_ID As String
End Class
