' WCF contract of four parameterless operations that return raw Message objects for tenant, tenant
' property, tenant document and property combo data, each routed by its Action name.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports BPM00200Common

<ServiceContract()>
Public Interface IBPM00200StreamingService
    <OperationContract(Action:="GetTenantList", ReplyAction:="GetTenantList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetTenantList() As Message

    <OperationContract(Action:="GetTenantPropertyList", ReplyAction:="GetTenantPropertyList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetTenantPropertyList() As Message

    <OperationContract(Action:="GetTenantDocList", ReplyAction:="GetTenantDocList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetTenantDocList() As Message

    ''' <summary>
    ''' This shares its Action name with operations in other contracts, which is allowed because
    ''' Action values need to be unique only within one contract.
    ''' </summary>
    <OperationContract(Action:="GetCmbProperty", ReplyAction:="GetCmbProperty")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbProperty() As Message
End Interface
