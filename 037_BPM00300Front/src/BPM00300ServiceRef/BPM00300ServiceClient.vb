Namespace BPM00300ServiceRef
    ''' <summary>
    ''' The client of IBPM00300Service: the terms and conditions of a transaction code, read and saved.
    ''' </summary>
    Public Class BPM00300ServiceClient
        Inherits System.ServiceModel.ClientBase(Of IBPM00300Service)
        Implements IBPM00300Service

        ''' <summary>
        ''' The binding and address are handed to ClientBase, and every call below goes through its
        ''' Channel, which is built from them, so all operations share one endpoint and one channel.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Passes the DTO straight through and returns the DTO the service sends back; a service
        ''' fault reaches the caller as a FaultException rather than as a Nothing result.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As BPM00300DTO) As BPM00300DTO Implements IBPM00300Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        ''' <summary>
        ''' The asynchronous form of Svc_R_GetRecord: callback and asyncState go to the channel
        ''' unchanged, and the IAsyncResult must later be handed to EndSvc_R_GetRecord to get the
        ''' DTO.
        ''' </summary>
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As BPM00300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPM00300Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must receive the IAsyncResult from BeginSvc_R_GetRecord; any fault from the call is
        ''' raised here, not in Begin.
        ''' </summary>
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPM00300DTO Implements IBPM00300Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' poCRUDMode is forwarded unchanged beside the entity, so the same operation serves every
        ''' mode the caller passes.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As BPM00300DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPM00300DTO Implements IBPM00300Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        Public Function BeginSvc_R_Save(ByVal poEntity As BPM00300DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPM00300Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPM00300DTO Implements IBPM00300Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' There is no return value: a completed call with no exception is the only sign that the
        ''' delete went through.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As BPM00300DTO) Implements IBPM00300Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        Public Function BeginSvc_R_Delete(ByVal poEntity As BPM00300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPM00300Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Although nothing is returned, this still has to be called with the Begin result, since
        ''' that completes the call and raises any fault it produced.
        ''' </summary>
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements IBPM00300Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub
    End Class
End Namespace
