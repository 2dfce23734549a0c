Namespace GSM01020ServiceRef
    ''' <summary>WCF client of GSM01020Service; each call goes to the channel that ClientBase opens on first use.</summary>
    Partial Public Class GSM01020ServiceClient
        Inherits System.ServiceModel.ClientBase(Of IGSM01020Service)
        Implements IGSM01020Service

        ''' <summary>
        ''' Builds the endpoint from the binding and address passed in, with no lookup in the
        ''' application config file.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Blocks until the server replies. The GSM01020DTO it returns is deserialized from that
        ''' reply and is a different object from poEntity.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As GSM01020DTO) As GSM01020DTO Implements IGSM01020Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        Public Function BeginSvc_R_GetRecord(ByVal poEntity As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01020Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for the reply if it has not yet arrived, then returns the record or throws the
        ''' call's error.
        ''' </summary>
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM01020DTO Implements IGSM01020Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' The mode is written as Global.R_Common.eCRUDMode, which resolves from the root
        ''' namespace, so a nested namespace named R_Common cannot shadow it.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As GSM01020DTO, ByVal poCRUDMode As Global.R_Common.eCRUDMode) As GSM01020DTO Implements IGSM01020Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        Public Function BeginSvc_R_Save(ByVal poEntity As GSM01020DTO, ByVal poCRUDMode As Global.R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01020Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM01020DTO Implements IGSM01020Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' Nothing comes back from the delete, so the caller knows it succeeded only because no
        ''' exception was thrown.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As GSM01020DTO) Implements IGSM01020Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        ''' <summary>
        ''' Returns at once with an IAsyncResult; the outcome of the delete is known only after
        ''' EndSvc_R_Delete runs without throwing.
        ''' </summary>
        Public Function BeginSvc_R_Delete(ByVal poEntity As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01020Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements IGSM01020Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub

        ''' <summary>
        ''' The department list is built from the reply, so its entries, their count and their order
        ''' all come from the server.
        ''' </summary>
        Public Function getCmbDept(ByVal poParam As GSM01020DTO) As System.Collections.Generic.List(Of GSM01020CmbDTO) Implements IGSM01020Service.getCmbDept
            Return Channel.getCmbDept(poParam)
        End Function

        Public Function BegingetCmbDept(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01020Service.BegingetCmbDept
            Return Channel.BegingetCmbDept(poParam, callback, asyncState)
        End Function

        Public Function EndgetCmbDept(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of GSM01020CmbDTO) Implements IGSM01020Service.EndgetCmbDept
            Return Channel.EndgetCmbDept(result)
        End Function

        ''' <summary>
        ''' Returns an Integer, which is a value type and so can never be Nothing; the server must
        ''' send some number or raise a fault.
        ''' </summary>
        Public Function getMaxSeq(ByVal poParam As GSM01020DTO) As Integer Implements IGSM01020Service.getMaxSeq
            Return Channel.getMaxSeq(poParam)
        End Function

        ''' <summary>
        ''' The Integer arrives through EndgetMaxSeq, and the result is not available to the caller
        ''' until that is called.
        ''' </summary>
        Public Function BegingetMaxSeq(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01020Service.BegingetMaxSeq
            Return Channel.BegingetMaxSeq(poParam, callback, asyncState)
        End Function

        Public Function EndgetMaxSeq(ByVal result As System.IAsyncResult) As Integer Implements IGSM01020Service.EndgetMaxSeq
            Return Channel.EndgetMaxSeq(result)
        End Function

        ''' <summary>
        ''' Returns a String that, unlike the Integer from getMaxSeq, may be Nothing if the server
        ''' sends a null value, so callers should check before using it.
        ''' </summary>
        Public Function getCmbDepartmentDESC(ByVal poParam As GSM01020DTO) As String Implements IGSM01020Service.getCmbDepartmentDESC
            Return Channel.getCmbDepartmentDESC(poParam)
        End Function

        Public Function BegingetCmbDepartmentDESC(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01020Service.BegingetCmbDepartmentDESC
            Return Channel.BegingetCmbDepartmentDESC(poParam, callback, asyncState)
        End Function

        Public Function EndgetCmbDepartmentDESC(ByVal result As System.IAsyncResult) As String Implements IGSM01020Service.EndgetCmbDepartmentDESC
            Return Channel.EndgetCmbDepartmentDESC(result)
        End Function

        ''' <summary>
        ''' The whole list travels in one request and nothing is returned. The caller gets no
        ''' per-item result: either the call returns or it throws one exception for the whole list.
        ''' </summary>
        Public Sub saveApprovalSequence(ByVal poParam As System.Collections.Generic.List(Of GSM01020DTO)) Implements IGSM01020Service.saveApprovalSequence
            Channel.saveApprovalSequence(poParam)
        End Sub

        Public Function BeginsaveApprovalSequence(ByVal poParam As System.Collections.Generic.List(Of GSM01020DTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01020Service.BeginsaveApprovalSequence
            Return Channel.BeginsaveApprovalSequence(poParam, callback, asyncState)
        End Function

        ''' <summary>
        ''' Ends the list save. It returns nothing, but it is where a fault from
        ''' saveApprovalSequence is thrown.
        ''' </summary>
        Public Sub EndsaveApprovalSequence(ByVal result As System.IAsyncResult) Implements IGSM01020Service.EndsaveApprovalSequence
            Channel.EndsaveApprovalSequence(result)
        End Sub

        ''' <summary>
        ''' Sends a GSM01020DTO and returns a GSM01020UserAppDTO, so its reply has a different shape
        ''' from the request, unlike Svc_R_GetRecord.
        ''' </summary>
        Public Function GSL00300DESC(ByVal poParam As GSM01020DTO) As GSM01020UserAppDTO Implements IGSM01020Service.GSL00300DESC
            Return Channel.GSL00300DESC(poParam)
        End Function

        ''' <summary>
        ''' Starts the call without blocking. The callback runs on a worker thread when the reply is
        ''' ready, and EndGSL00300DESC returns the result.
        ''' </summary>
        Public Function BeginGSL00300DESC(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01020Service.BeginGSL00300DESC
            Return Channel.BeginGSL00300DESC(poParam, callback, asyncState)
        End Function

        Public Function EndGSL00300DESC(ByVal result As System.IAsyncResult) As GSM01020UserAppDTO Implements IGSM01020Service.EndGSL00300DESC
            Return Channel.EndGSL00300DESC(result)
        End Function

        ''' <summary>
        ''' Has the same name as GSM01010ServiceClient.cekDeptMode, but it calls this service's
        ''' contract with a GSM01020DTO, so the two are not interchangeable.
        ''' </summary>
        Public Function cekDeptMode(ByVal poParam As GSM01020DTO) As Boolean Implements IGSM01020Service.cekDeptMode
            Return Channel.cekDeptMode(poParam)
        End Function

        Public Function BegincekDeptMode(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01020Service.BegincekDeptMode
            Return Channel.BegincekDeptMode(poParam, callback, asyncState)
        End Function

        Public Function EndcekDeptMode(ByVal result As System.IAsyncResult) As Boolean Implements IGSM01020Service.EndcekDeptMode
            Return Channel.EndcekDeptMode(result)
        End Function

        ''' <summary>
        ''' Returns the server's Boolean. A failed call throws instead of returning False, so False
        ''' always comes from the server itself.
        ''' </summary>
        Public Function cekDeptSamUser(ByVal poParam As GSM01020DTO) As Boolean Implements IGSM01020Service.cekDeptSamUser
            Return Channel.cekDeptSamUser(poParam)
        End Function

        Public Function BegincekDeptSamUser(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01020Service.BegincekDeptSamUser
            Return Channel.BegincekDeptSamUser(poParam, callback, asyncState)
        End Function

        Public Function EndcekDeptSamUser(ByVal result As System.IAsyncResult) As Boolean Implements IGSM01020Service.EndcekDeptSamUser
            Return Channel.EndcekDeptSamUser(result)
        End Function

        ''' <summary>
        ''' Like the other checks, this makes one round trip per call, so checking many users means
        ''' one request each.
        ''' </summary>
        Public Function cekUserId(ByVal poParam As GSM01020DTO) As Boolean Implements IGSM01020Service.cekUserId
            Return Channel.cekUserId(poParam)
        End Function

        Public Function BegincekUserId(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01020Service.BegincekUserId
            Return Channel.BegincekUserId(poParam, callback, asyncState)
        End Function

        Public Function EndcekUserId(ByVal result As System.IAsyncResult) As Boolean Implements IGSM01020Service.EndcekUserId
            Return Channel.EndcekUserId(result)
        End Function

        ''' <summary>
        ''' Sends one GSM01020DTO and gets a single Boolean back; it does not take the list that
        ''' saveApprovalSequence sends.
        ''' </summary>
        Public Function cekSequence(ByVal poParam As GSM01020DTO) As Boolean Implements IGSM01020Service.cekSequence
            Return Channel.cekSequence(poParam)
        End Function

        Public Function BegincekSequence(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01020Service.BegincekSequence
            Return Channel.BegincekSequence(poParam, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must be called with the IAsyncResult from BegincekSequence on this client, and it
        ''' rethrows any error from that call.
        ''' </summary>
        Public Function EndcekSequence(ByVal result As System.IAsyncResult) As Boolean Implements IGSM01020Service.EndcekSequence
            Return Channel.EndcekSequence(result)
        End Function
    End Class
End Namespace
