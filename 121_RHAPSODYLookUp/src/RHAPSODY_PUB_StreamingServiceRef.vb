Imports System.ServiceModel
Imports System.ServiceModel.Channels

' Proxy of RHAPSODY_PUB_StreamingService (019) and the row of each lookup code. The service streams the
' rows as name/value pairs (the columns of the code's query), which LookUpForm copies into the code's row type.
Namespace RHAPSODY_PUB_StreamingServiceRef
    ''' <summary>
    ''' Row types hold only String properties because LookUpForm.getLookUpList assigns each value
    ''' with CStr. A property name must equal the query's column alias, ignoring case, or that
    ''' property stays Nothing.
    ''' </summary>
    <Serializable()> Public Class ICL00050DTO
        Public Property cProductId As String
        Public Property cProductName As String
    End Class
    ''' <summary>
    ''' Has the same shape and the same backend query as ICL00050DTO; only the lookup code picks
    ''' between them.
    ''' </summary>
    <Serializable()> Public Class ICL00100DTO
        Public Property cProductId As String
        Public Property cProductName As String
    End Class
    <Serializable()> Public Class ICL01300DTO
        Public Property cRequestCode As String
        Public Property cRequestDescription As String
    End Class
    <Serializable()> Public Class PJL01100DTO
        Public Property cRequestCode As String
        Public Property cRequestDescription As String
    End Class
    <Serializable()> Public Class GSL00500DTO
        Public Property cDeptCode As String
        Public Property cDeptDesc As String
    End Class
    <Serializable()> Public Class GSL01100DTO
        Public Property cApprovalCode As String
        Public Property cApprovalDesc As String
    End Class
    <Serializable()> Public Class GSL01300DTO
        Public Property cGlaccountNo As String
        Public Property cGlaccountName As String
    End Class
    <Serializable()> Public Class GSL02000DTO
        Public Property cJrngrpCode As String
        Public Property cJrngrpName As String
    End Class
    <Serializable()> Public Class GSL03000DTO
        Public Property cCategoryCode As String
        Public Property cCategoryDesc As String
    End Class
    <Serializable()> Public Class GSL04900DTO
        Public Property cTaxCode As String
        Public Property cTaxName As String
    End Class
    ''' <summary>
    ''' LookUpForm resolves every row type as this class's namespace plus the lookup code plus
    ''' "DTO", so a new code needs its row class in this namespace and assembly.
    ''' </summary>
    <Serializable()> Public Class GSL05000DTO
        Public Property cCode As String
        Public Property cDescription As String
    End Class
    <Serializable()> Public Class GSL08000DTO
        Public Property cProgramId As String
        Public Property cProgramName As String
    End Class
    <Serializable()> Public Class HSL51100DTO
        Public Property cUserId As String
        Public Property cUserName As String
    End Class

    ''' <summary>getLookUpList: the rows of the lookup code in the streaming context's cLookUpSenderFlag, filtered by the other parameters there.</summary>
    <ServiceContract()>
    Public Interface IRHAPSODY_PUB_StreamingService
        ''' <summary>
        ''' Action and ReplyAction are fixed strings that the server's contract must also use. The
        ''' operation takes no arguments because the filters travel in the streaming context, which
        ''' is set just before the call.
        ''' </summary>
        <OperationContract(Action:="getLookUpList", ReplyAction:="getLookUpList"), FaultContract(GetType(R_ServiceExceptions))>
        Function getLookUpList() As Message
    End Interface

    Public Class RHAPSODY_PUB_StreamingServiceClient
        Inherits ClientBase(Of IRHAPSODY_PUB_StreamingService)
        Implements IRHAPSODY_PUB_StreamingService

        ''' <summary>
        ''' Binding and address are supplied by whoever builds the client, as with
        ''' RHAPSODY_PUB_ServiceClient.
        ''' </summary>
        Public Sub New(poBinding As Binding, poAddress As EndpointAddress)
            MyBase.New(poBinding, poAddress)
        End Sub

        ''' <summary>
        ''' Returns the raw streamed Message; the caller reads it with R_StreamUtility and then
        ''' closes it.
        ''' </summary>
        Public Function getLookUpList() As Message Implements IRHAPSODY_PUB_StreamingService.getLookUpList
            Return Channel.getLookUpList()
        End Function
    End Class
End Namespace
