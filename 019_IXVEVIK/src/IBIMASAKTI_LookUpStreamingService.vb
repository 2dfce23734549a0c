' WCF contract for lookup data. Two parameterless operations exchange raw Message objects, each
' routed by an Action equal to its name. A third operation takes lists of the three lookup DTO
' types.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Collections.Generic
Imports R_Common
Imports R_BackEnd
Imports BIMASAKTI_LookUpBack


<ServiceContract()>
Public Interface IBIMASAKTI_LookUpStreamingService

    <OperationContract(Action:="RFT_GET_GSB_GEOGRAPHY_INFO", ReplyAction:="RFT_GET_GSB_GEOGRAPHY_INFO")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function RFT_GET_GSB_GEOGRAPHY_INFO() As Message

    <OperationContract(Action:="getLookUpUnit", ReplyAction:="getLookUpUnit")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getLookUpUnit() As Message

    ''' <summary>
    ''' Only this signature names ParameterDTO, cmbBoxDTO and LookUpUnitDTO in the contract, because
    ''' the Message operations carry no typed data.
    ''' </summary>
    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub Dummy(ByVal poPar As List(Of ParameterDTO), ByVal poPar1 As List(Of cmbBoxDTO), ByVal poPar2 As List(Of LookUpUnitDTO))

End Interface
