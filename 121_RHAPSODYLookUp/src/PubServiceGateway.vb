Imports System.ServiceModel
Imports RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef

''' <summary>Turns a typed code of the general tables into its description through RHAPSODY_PUB_Service; an unknown code gives Nothing.</summary>
Public Class GENERAL_PubServiceGateway
    ''' <summary>
    ''' Passes the DTO through unchanged, and the string the service returns, Nothing included,
    ''' reaches the caller as it is.
    ''' </summary>
    Public Function LookUpGeneralTableDesc(poPar As GENERAL_PUB_DTO) As String
        Return _Call(Function(c) c.getLookUpGeneralTableDesc(poPar))
    End Function
    ''' <summary>
    ''' Unlike the product and request lookups of HOTEL_PubServiceGateway, a Nothing reply is not
    ''' replaced by an empty DTO, so callers get Nothing for an unknown approval code.
    ''' </summary>
    Public Function LookUpActivityApprovalDesc(poPar As GENERAL_PUB_DTO) As GSL01100DescDTO
        Return _Call(Function(c) c.getLookUpActivityApprovalDesc(poPar))
    End Function
    Public Function LookUpDepartmentMasterDesc(poPar As GENERAL_PUB_DTO) As String
        Return _Call(Function(c) c.getLookUpDepartmentMasterDesc(poPar))
    End Function
    Public Function LookUpJournalGroupDesc(poPar As GENERAL_PUB_DTO) As String
        Return _Call(Function(c) c.getLookUpJournalGroupDesc(poPar))
    End Function

    ''' <summary>
    ''' Gets a RegularService client from R_ServiceClientWrapper on each call, runs poCall on it and
    ''' closes it. A fault's server exceptions and any other exception are gathered into one
    ''' R_Exception. It is Shared and Friend so that HOTEL_PubServiceGateway uses the same open,
    ''' close and error path.
    ''' </summary>
    Friend Shared Function _Call(Of T)(poCall As Func(Of RHAPSODY_PUB_ServiceClient, T)) As T
        Dim loEx As New R_Exception
        ' Stays at T's default when poCall fails, so the Return below yields Nothing only on a
        ' path where ThrowExceptionIfErrors has already been given the errors.
        Dim loRtn As T = Nothing
        Dim loClient As RHAPSODY_PUB_ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IRHAPSODY_PUB_Service, RHAPSODY_PUB_ServiceClient)(e_ServiceClientType.RegularService, "RHAPSODY_PUB_Service/RHAPSODY_PUB_Service.svc")
        Try
            loRtn = poCall(loClient)
            loClient.Close()
        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Reached after an exception and also when Close itself failed, so a client that was
            ' left open or has faulted is aborted rather than closed.
            If loClient.State <> CommunicationState.Closed Then loClient.Abort()
        End Try
        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function
End Class

''' <summary>
''' Turns a typed user, product or request code into its description. The product and request forms read the
''' description without a check, so an unknown code gives an empty DTO there.
''' </summary>
Public Class HOTEL_PubServiceGateway
    Public Function LookUpUserDesc(poPar As HOTEL_PUB_DTO) As String
        Return GENERAL_PubServiceGateway._Call(Function(c) c.getLookUpUserDesc(poPar))
    End Function
    Public Function LookUpProductTableDesc(poPar As HOTEL_PUB_DTO) As ICL00050DescDTO
        ' The If operator swaps a Nothing reply for a new DTO whose fields are Nothing, so a
        ' caller that reads cProductName directly gets Nothing instead of a
        ' NullReferenceException.
        Return If(GENERAL_PubServiceGateway._Call(Function(c) c.getLookUpProductTableDesc(poPar)), New ICL00050DescDTO)
    End Function
    Public Function LookUpProductDesc(poPar As HOTEL_PUB_DTO) As ICL00100DescDTO
        Return If(GENERAL_PubServiceGateway._Call(Function(c) c.getLookUpProductDesc(poPar)), New ICL00100DescDTO)
    End Function
    Public Function LookUpICRequestMasterDesc(poPar As HOTEL_PUB_DTO) As ICL01300DescDTO
        Return If(GENERAL_PubServiceGateway._Call(Function(c) c.getLookUpICRequestMasterDesc(poPar)), New ICL01300DescDTO)
    End Function
End Class
