Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports GSM01000Back

''' <summary>
''' Contracts of GSM01000 (numbering and approval setup) and its pop-ups GSM01010, GSM01020 and
''' GSM01030, written from the proxies of 040_GSM01000Front: record operations under
''' R_IServicebaseOf_&lt;DTO&gt;, the checks and combos as tempuri operations, and the streamed lists
''' under their bare names.
''' </summary>
<ServiceContract()>
Public Interface IGSM01000Service
    Inherits R_IServicebase(Of GSM01000DTO)

    ''' <summary>
    ''' Declares the extra request-reply operations of GSM01000 on top of its inherited record
    ''' operations, and next to them the record and streaming contracts of GSM01010, GSM01020 and
    ''' GSM01030. The plain operations take typed parameters and return values directly, with no
    ''' Action set, so WCF names them from the contract and the method. The streaming contracts
    ''' return Message, with Action and ReplyAction equal to the operation name. Every operation
    ''' declared here lists R_ServiceExceptions as its fault.
    ''' </summary>
    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function cekApproval(ByVal poParam As GSM01000DTO) As Boolean

    ''' <summary>
    ''' It takes only the company id, and whatever numbering it generates is not returned to the
    ''' caller.
    ''' </summary>
    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub generateNumbering(ByVal pcCompId As String)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function NumberingHasUsedInTransaction(ByVal pcCompId As String) As Boolean

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function cekNumbering(ByVal poParam As GSM01000DTO) As Boolean

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getRestrictFlag(ByVal pcCompId As String, ByVal pcTransCd As String) As Boolean
End Interface

''' <summary>
''' These lists for the main GSM01000 screen are all streamed, and none of them takes a parameter.
''' </summary>
<ServiceContract()>
Public Interface IGSM01000StreamingService
    <OperationContract(Action:="getTransProfile", ReplyAction:="getTransProfile")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getTransProfile() As Message

    <OperationContract(Action:="getListDepartment", ReplyAction:="getListDepartment")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getListDepartment() As Message

    <OperationContract(Action:="getComboPropertyList", ReplyAction:="getComboPropertyList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getComboPropertyList() As Message

    ''' <summary>
    ''' The action string is spelled as written, and the client proxy must use exactly this spelling
    ''' to reach it.
    ''' </summary>
    <OperationContract(Action:="getComboDelimeterList", ReplyAction:="getComboDelimeterList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getComboDelimeterList() As Message
End Interface

''' <summary>
''' The record operations come from R_IServicebase(Of GSM01010DTO). The added combos return List(Of
''' GSM01010CmbDTO) directly instead of streaming.
''' </summary>
<ServiceContract()>
Public Interface IGSM01010Service
    Inherits R_IServicebase(Of GSM01010DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getCmbPeriodNo(ByVal poParam As GSM01010DTO) As List(Of GSM01010CmbDTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getCmbDeptCode(ByVal poParam As GSM01010DTO) As List(Of GSM01010CmbDTO)

    ''' <summary>
    ''' Each cek operation answers with a Boolean for one GSM01010DTO.
    ''' </summary>
    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function cekPeriodNo(ByVal poParam As GSM01010DTO) As Boolean

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function cekDeptMode(ByVal poParam As GSM01010DTO) As Boolean

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function cekTransCode(ByVal poParam As GSM01010DTO) As Boolean
End Interface

''' <summary>
''' A single streamed grid for GSM01010, kept in its own contract beside IGSM01010Service.
''' </summary>
<ServiceContract()>
Public Interface IGSM01010StreamingService
    <OperationContract(Action:="getDataGridTransNum", ReplyAction:="getDataGridTransNum")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getDataGridTransNum() As Message
End Interface

''' <summary>
''' Unlike the combos, getMaxSeq and getCmbDepartmentDESC return a single Integer or String.
''' </summary>
<ServiceContract()>
Public Interface IGSM01020Service
    Inherits R_IServicebase(Of GSM01020DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getCmbDept(ByVal poParam As GSM01020DTO) As List(Of GSM01020CmbDTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getMaxSeq(ByVal poParam As GSM01020DTO) As Integer

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getCmbDepartmentDESC(ByVal poParam As GSM01020DTO) As String

    ''' <summary>
    ''' It takes a whole list of GSM01020DTO in one call, so the sequence is sent together rather
    ''' than row by row.
    ''' </summary>
    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub saveApprovalSequence(ByVal poParam As List(Of GSM01020DTO))

    ''' <summary>
    ''' It returns a GSM01020UserAppDTO, not the GSM01020DTO it receives.
    ''' </summary>
    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GSL00300DESC(ByVal poParam As GSM01020DTO) As GSM01020UserAppDTO

    ''' <summary>
    ''' cekDeptMode also exists on IGSM01010Service with a GSM01010DTO; they are separate operations
    ''' on separate contracts.
    ''' </summary>
    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function cekDeptMode(ByVal poParam As GSM01020DTO) As Boolean

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function cekDeptSamUser(ByVal poParam As GSM01020DTO) As Boolean

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function cekUserId(ByVal poParam As GSM01020DTO) As Boolean

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function cekSequence(ByVal poParam As GSM01020DTO) As Boolean
End Interface

''' <summary>
''' Four streamed lists for GSM01020, each reached by its own action name.
''' </summary>
<ServiceContract()>
Public Interface IGSM01020StreamingService
    <OperationContract(Action:="getListAppUser", ReplyAction:="getListAppUser")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getListAppUser() As Message

    <OperationContract(Action:="getReplacementList", ReplyAction:="getReplacementList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getReplacementList() As Message

    <OperationContract(Action:="getListUser", ReplyAction:="getListUser")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getListUser() As Message

    <OperationContract(Action:="getDepartment", ReplyAction:="getDepartment")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getDepartment() As Message
End Interface

''' <summary>
''' Only the inherited record operations, typed on GSM01030ParamDTO.
''' </summary>
<ServiceContract()>
Public Interface IGSM01030Service
    Inherits R_IServicebase(Of GSM01030ParamDTO)
End Interface

''' <summary>
''' The streamed side of GSM01030, holding a single list.
''' </summary>
<ServiceContract()>
Public Interface IGSM01030StreamingService
    <OperationContract(Action:="getTransParam", ReplyAction:="getTransParam")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getTransParam() As Message
End Interface
