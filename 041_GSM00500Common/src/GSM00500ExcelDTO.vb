''' <summary>
''' Holds one flat row of department data as plain auto-properties with no logic or validation. The
''' Serializable attribute lets instances be serialized, and members left unassigned keep their type
''' defaults: Nothing, False or 0.
''' </summary>
<Serializable()> _
Public Class GSM00500ExcelDTO

#Region "Property"
    'data for export to excel and import from excel
    Public Property cCompanyId() As String
    Public Property cDeptCode() As String
    Public Property cDeptName() As String
    '2012-04-11 change user name to number of use
    Public Property nNumberOfUse() As Decimal
    Public Property cCenterCode() As String
    Public Property cCenterName() As String
    Public Property lEveryoneFlag() As Boolean
    Public Property cManagerName() As String
    Public Property lFlag() As Boolean
    Public Property lActiveFlag() As Boolean
    ''' <summary>
    ''' Kept as a String, unlike dDate, so no date parsing or format check happens when it is set.
    ''' </summary>
    Public Property cNonActiveDate() As String
    Public Property lSelected() As Boolean
    Public Property lExist() As Boolean
    Public Property cUserId() As String
    Public Property dDate() As Date
    Public Property cParentDeptCode() As String
    Public Property cParentDeptName() As String
    Public Property iDeptLevel() As Integer

    ''' <summary>
    ''' These Strings sit beside the Boolean flags, but nothing in the class keeps them in step with
    ''' lEveryoneFlag or lActiveFlag.
    ''' </summary>
    Public Property cEveryone() As String
    Public Property cActive() As String
    '2012/02/25 Add Property ID
    Public Property CPROPERTY_ID() As String
#End Region
End Class
