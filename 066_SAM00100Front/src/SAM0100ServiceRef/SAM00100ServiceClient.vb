Imports System.ServiceModel

Namespace SAM0100ServiceRef
    ''' <summary>
    ''' WCF client of SAM00100Service (the currencies and their checks).
    ''' </summary>
    Partial Public Class SAM00100ServiceClient
        Inherits ClientBase(Of ISAM00100Service)
        Implements ISAM00100Service

        ''' <summary>
        ''' The binding and address come from the caller, and ClientBase reads no configuration
        ''' endpoint.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Every member forwards to the ClientBase channel for ISAM00100Service, and a fault or
        ''' communication error propagates to the caller.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As SAM00100DTO) As SAM00100DTO Implements ISAM00100Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM00100Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM00100DTO Implements ISAM00100Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' The save mode is passed through, and the reply entity is returned rather than the one
        ''' sent.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As SAM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM00100DTO Implements ISAM00100Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        ''' <summary>
        ''' This begins the save, and its outcome is known only when EndSvc_R_Save is called with
        ''' the returned IAsyncResult.
        ''' </summary>
        Public Function BeginSvc_R_Save(ByVal poEntity As SAM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM00100Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM00100DTO Implements ISAM00100Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' A delete that fails reports it only by throwing.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As SAM00100DTO) Implements ISAM00100Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM00100Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' This throws here if the asynchronous delete failed.
        ''' </summary>
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements ISAM00100Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub

        ''' <summary>
        ''' This sends only the currency code, and the Boolean verdict is decided entirely by the
        ''' service.
        ''' </summary>
        Public Function checkCurr(ByVal pcCurrCode As String) As Boolean Implements ISAM00100Service.checkCurr
            Return Channel.checkCurr(pcCurrCode)
        End Function

        ''' <summary>
        ''' This returns at once, and EndcheckCurr must receive this IAsyncResult to get the answer.
        ''' </summary>
        Public Function BegincheckCurr(ByVal pcCurrCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM00100Service.BegincheckCurr
            Return Channel.BegincheckCurr(pcCurrCode, callback, asyncState)
        End Function

        ''' <summary>
        ''' This waits for completion if needed, then returns the Boolean or throws the service
        ''' error.
        ''' </summary>
        Public Function EndcheckCurr(ByVal result As System.IAsyncResult) As Boolean Implements ISAM00100Service.EndcheckCurr
            Return Channel.EndcheckCurr(result)
        End Function

        ''' <summary>
        ''' Like checkCurr, this takes only the code and returns the service's Boolean unchanged.
        ''' </summary>
        Public Function checkDel(ByVal pcCurrCode As String) As Boolean Implements ISAM00100Service.checkDel
            Return Channel.checkDel(pcCurrCode)
        End Function

        ''' <summary>
        ''' The answer is delivered through EndcheckDel, called with this IAsyncResult.
        ''' </summary>
        Public Function BegincheckDel(ByVal pcCurrCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM00100Service.BegincheckDel
            Return Channel.BegincheckDel(pcCurrCode, callback, asyncState)
        End Function

        ''' <summary>
        ''' This blocks until the check finishes, and it throws if the call failed.
        ''' </summary>
        Public Function EndcheckDel(ByVal result As System.IAsyncResult) As Boolean Implements ISAM00100Service.EndcheckDel
            Return Channel.EndcheckDel(result)
        End Function
    End Class
End Namespace
