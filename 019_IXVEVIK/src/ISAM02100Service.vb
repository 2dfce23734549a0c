Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM02100Back

''' <summary>
''' Contracts of SAM02100 (e-mail templates), written from the front's proxies: record operations under
''' R_IServicebaseOf_SAM02100DTO, the extra operations and the streamed list.
''' </summary>
<ServiceContract()>
Public Interface ISAM02100Service
    Inherits R_IServicebase(Of SAM02100DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub saveData(ByVal poData As R_EmailEngineCommandPar, ByVal poParam As SAM02100DTO)
End Interface

''' <summary>
''' The templates of a company and one template with its embedded files (context cCompId, cTemplateId), as Byte() chunks.
''' </summary>
<ServiceContract()>
Public Interface ISAM02100StreamingService

    <OperationContract(Action:="getTemplateList", ReplyAction:="getTemplateList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getTemplateList() As Message

    <OperationContract(Action:="getViewTemplate", ReplyAction:="getViewTemplate")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getViewTemplate() As Message
End Interface
