' WCF contract pairing a raw Message operation for the program list with a typed operation that
' takes a list of ProgramDTO.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Collections.Generic
Imports R_Common
Imports R_BackEnd
Imports AccessButtonBack

<ServiceContract()>
Public Interface IAccessButtonService

    <OperationContract(Action:="getProgramList", ReplyAction:="getProgramList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getProgramList() As Message

    ''' <summary>
    ''' The parameter is what brings ProgramDTO into this contract's data types, because
    ''' getProgramList exposes no typed data.
    ''' </summary>
    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub Dummy(ByVal poPar As List(Of ProgramDTO))

End Interface
