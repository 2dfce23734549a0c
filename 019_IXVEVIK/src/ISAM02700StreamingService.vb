Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common

''' <summary>
''' The platform-type list as Byte() chunks of SAM02700DTOnon.
''' </summary>
<ServiceContract()>
Public Interface ISAM02700StreamingService
    <OperationContract(Action:="GetData", ReplyAction:="GetData")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetData() As Message
End Interface
