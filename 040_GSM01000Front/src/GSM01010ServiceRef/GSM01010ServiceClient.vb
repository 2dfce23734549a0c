Namespace GSM01010ServiceRef
    ''' <summary>WCF client of GSM01010Service; each call goes to the channel that ClientBase opens on first use.</summary>
    Partial Public Class GSM01010ServiceClient
        Inherits System.ServiceModel.ClientBase(Of IGSM01010Service)
        Implements IGSM01010Service

        ''' <summary>
        ''' No application config is read; the endpoint is built entirely from the binding and
        ''' address the caller supplies.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Sends poEntity and blocks until the reply arrives; a fault from the server is thrown
        ''' here as a FaultException.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As GSM01010DTO) As GSM01010DTO Implements IGSM01010Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        Public Function BeginSvc_R_GetRecord(ByVal poEntity As GSM01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01010Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Skipping this call leaves the record, and any error from the request, unobserved.
        ''' </summary>
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM01010DTO Implements IGSM01010Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' Entity and mode go out together in one message. The returned DTO is read from the reply,
        ''' so fields the server changes appear only there and not in poEntity.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As GSM01010DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM01010DTO Implements IGSM01010Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        Public Function BeginSvc_R_Save(ByVal poEntity As GSM01010DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01010Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM01010DTO Implements IGSM01010Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' Returns nothing. A server fault is the only failure signal, and the caller sees it as an
        ''' exception from this call.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As GSM01010DTO) Implements IGSM01010Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        ''' <summary>
        ''' Starts the delete and returns at once; success is known only when EndSvc_R_Delete
        ''' returns without throwing.
        ''' </summary>
        Public Function BeginSvc_R_Delete(ByVal poEntity As GSM01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01010Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements IGSM01010Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub

        ''' <summary>
        ''' No list is built locally. The whole List(Of GSM01010CmbDTO) is deserialized from the
        ''' reply, so its size and order are whatever the server sends.
        ''' </summary>
        Public Function getCmbPeriodNo(ByVal poParam As GSM01010DTO) As System.Collections.Generic.List(Of GSM01010CmbDTO) Implements IGSM01010Service.getCmbPeriodNo
            Return Channel.getCmbPeriodNo(poParam)
        End Function

        ''' <summary>
        ''' The callback passed here runs on a thread-pool thread, not the UI thread, so a handler
        ''' that touches controls must marshal back to the UI thread first.
        ''' </summary>
        Public Function BegingetCmbPeriodNo(ByVal poParam As GSM01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01010Service.BegingetCmbPeriodNo
            Return Channel.BegingetCmbPeriodNo(poParam, callback, asyncState)
        End Function

        ''' <summary>
        ''' Call once per Begin with its IAsyncResult; the list, or any error from the call, is
        ''' produced here.
        ''' </summary>
        Public Function EndgetCmbPeriodNo(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of GSM01010CmbDTO) Implements IGSM01010Service.EndgetCmbPeriodNo
            Return Channel.EndgetCmbPeriodNo(result)
        End Function

        ''' <summary>
        ''' Has the same request shape as getCmbPeriodNo, a full GSM01010DTO in and a list of
        ''' GSM01010CmbDTO out, but it is a separate operation on the server.
        ''' </summary>
        Public Function getCmbDeptCode(ByVal poParam As GSM01010DTO) As System.Collections.Generic.List(Of GSM01010CmbDTO) Implements IGSM01010Service.getCmbDeptCode
            Return Channel.getCmbDeptCode(poParam)
        End Function

        Public Function BegingetCmbDeptCode(ByVal poParam As GSM01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01010Service.BegingetCmbDeptCode
            Return Channel.BegingetCmbDeptCode(poParam, callback, asyncState)
        End Function

        Public Function EndgetCmbDeptCode(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of GSM01010CmbDTO) Implements IGSM01010Service.EndgetCmbDeptCode
            Return Channel.EndgetCmbDeptCode(result)
        End Function

        ''' <summary>
        ''' The Boolean comes straight from the server reply. An exception, not False, signals that
        ''' the check could not be made.
        ''' </summary>
        Public Function cekPeriodNo(ByVal poParam As GSM01010DTO) As Boolean Implements IGSM01010Service.cekPeriodNo
            Return Channel.cekPeriodNo(poParam)
        End Function

        Public Function BegincekPeriodNo(ByVal poParam As GSM01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01010Service.BegincekPeriodNo
            Return Channel.BegincekPeriodNo(poParam, callback, asyncState)
        End Function

        Public Function EndcekPeriodNo(ByVal result As System.IAsyncResult) As Boolean Implements IGSM01010Service.EndcekPeriodNo
            Return Channel.EndcekPeriodNo(result)
        End Function

        ''' <summary>
        ''' cekDeptMode exists on this client and on GSM01020ServiceClient with different DTO types,
        ''' and each calls its own service contract.
        ''' </summary>
        Public Function cekDeptMode(ByVal poParam As GSM01010DTO) As Boolean Implements IGSM01010Service.cekDeptMode
            Return Channel.cekDeptMode(poParam)
        End Function

        Public Function BegincekDeptMode(ByVal poParam As GSM01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01010Service.BegincekDeptMode
            Return Channel.BegincekDeptMode(poParam, callback, asyncState)
        End Function

        Public Function EndcekDeptMode(ByVal result As System.IAsyncResult) As Boolean Implements IGSM01010Service.EndcekDeptMode
            Return Channel.EndcekDeptMode(result)
        End Function

        ''' <summary>
        ''' Sends the full GSM01010DTO and returns the server's Boolean; no local validation happens
        ''' before the request.
        ''' </summary>
        Public Function cekTransCode(ByVal poParam As GSM01010DTO) As Boolean Implements IGSM01010Service.cekTransCode
            Return Channel.cekTransCode(poParam)
        End Function

        Public Function BegincekTransCode(ByVal poParam As GSM01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01010Service.BegincekTransCode
            Return Channel.BegincekTransCode(poParam, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must be given the IAsyncResult from BegincekTransCode on this same client, and it blocks
        ''' until that call completes.
        ''' </summary>
        Public Function EndcekTransCode(ByVal result As System.IAsyncResult) As Boolean Implements IGSM01010Service.EndcekTransCode
            Return Channel.EndcekTransCode(result)
        End Function
    End Class
End Namespace
