Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports RHAPSODY_PUBBack

''' <summary>Code-to-description of the shared lookups; each operation gives Nothing for a code it does not know.</summary>
<ServiceContract()>
Public Interface IRHAPSODY_PUB_Service
    ''' <summary>
    ''' No Action is given, so WCF derives each action from the contract namespace, the interface
    ''' name and the method name. Renaming this interface or any method here changes what the client
    ''' must send.
    ''' </summary>
    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpGeneralTableDesc(poPar As GENERAL_PUB_DTO) As String
    ''' <summary>
    ''' This lookup and the others that return a Desc DTO send back a whole data contract rather
    ''' than a single String. The client must know each of those types.
    ''' </summary>
    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpActivityApprovalDesc(poPar As GENERAL_PUB_DTO) As GSL01100DescDTO
    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpDepartmentMasterDesc(poPar As GENERAL_PUB_DTO) As String
    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpJournalGroupDesc(poPar As GENERAL_PUB_DTO) As String
    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpCOATableDesc(poPar As GENERAL_PUB_DTO) As String
    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpProgramListDesc(poPar As GENERAL_PUB_DTO) As GSL08000DescDTO
    ''' <summary>
    ''' From here on the input type is HOTEL_PUB_DTO instead of GENERAL_PUB_DTO. The parameter type
    ''' is part of the contract, so the client must build the matching DTO for each lookup.
    ''' </summary>
    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpUserDesc(poPar As HOTEL_PUB_DTO) As String
    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpProductTableDesc(poPar As HOTEL_PUB_DTO) As ICL00050DescDTO
    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpProductDesc(poPar As HOTEL_PUB_DTO) As ICL00100DescDTO
    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpICRequestMasterDesc(poPar As HOTEL_PUB_DTO) As ICL01300DescDTO
End Interface

''' <summary>The rows of a lookup code, streamed as name/value pairs; the code and its filters come in the streaming context.</summary>
<ServiceContract()>
Public Interface IRHAPSODY_PUB_StreamingService
    ''' <summary>
    ''' The action is the bare name getLookUpList, not a derived one. The Message return lets the
    ''' implementation write the reply body itself, so the reply's shape is fixed by the
    ''' implementation, not by this signature.
    ''' </summary>
    <OperationContract(Action:="getLookUpList", ReplyAction:="getLookUpList"), FaultContract(GetType(R_ServiceExceptions))>
    Function getLookUpList() As Message
End Interface
