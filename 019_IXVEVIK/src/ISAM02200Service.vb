Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM02200Back

''' <summary>
''' Contracts of SAM02200 (mail-merge templates), written from 046_SAM02200Front's proxies: record
''' operations under R_IServicebaseOf_SAM02200DTO, the chunked upload (saveSplitData, then
''' saveData) and the streamed lists (bare action names).
''' </summary>
<ServiceContract()>
Public Interface ISAM02200Service
    Inherits R_IServicebase(Of SAM02200DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub saveSplitData(ByVal poParam As SplitDTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub saveData(ByVal poParam As SaveFileDTO)
End Interface

<ServiceContract()>
Public Interface ISAM02200StreamingService

    <OperationContract(Action:="getTemplateList", ReplyAction:="getTemplateList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getTemplateList() As Message

    <OperationContract(Action:="getProgramList", ReplyAction:="getProgramList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getProgramList() As Message

    <OperationContract(Action:="getRecordDocument", ReplyAction:="getRecordDocument")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getRecordDocument() As Message
End Interface
