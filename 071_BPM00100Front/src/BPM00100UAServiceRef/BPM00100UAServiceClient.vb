Namespace BPM00100UAServiceRef
    ''' <summary>
    ''' The client of IBPM00100UAService: the users of a property and the activity approval log.
    ''' </summary>
    Public Class BPM00100UAServiceClient
        Inherits System.ServiceModel.ClientBase(Of IBPM00100UAService)
        Implements IBPM00100UAService

        ''' <summary>
        ''' This is the only constructor. Binding and address come from the caller, and Channel is
        ''' opened on its first use.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' The synchronous form blocks the calling thread until the reply or a fault arrives.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As BPM00101DTO) As BPM00101DTO Implements IBPM00100UAService.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        ''' <summary>
        ''' Begin starts the call and returns at once. callback runs when the reply or a fault
        ''' arrives, and asyncState comes back on the IAsyncResult as AsyncState.
        ''' </summary>
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As BPM00101DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPM00100UAService.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' End must receive the IAsyncResult that its Begin returned. It waits if the call has not
        ''' finished, then returns the reply or throws the fault.
        ''' </summary>
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPM00101DTO Implements IBPM00100UAService.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        Public Function Svc_R_Save(ByVal poEntity As BPM00101DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPM00101DTO Implements IBPM00100UAService.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        Public Function BeginSvc_R_Save(ByVal poEntity As BPM00101DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPM00100UAService.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPM00101DTO Implements IBPM00100UAService.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        Public Sub Svc_R_Delete(ByVal poEntity As BPM00101DTO) Implements IBPM00100UAService.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        Public Function BeginSvc_R_Delete(ByVal poEntity As BPM00101DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPM00100UAService.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Delete returns nothing, but End still has to be called, because that is where a failure
        ''' of the call is thrown.
        ''' </summary>
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements IBPM00100UAService.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub

        ''' <summary>
        ''' Sends one BPM00101DTO to the log operation and returns nothing. Like the other
        ''' operations, it comes as a synchronous call plus a Begin/End pair over the same Channel.
        ''' </summary>
        Public Sub activityApprovalLog(ByVal poParam As BPM00101DTO) Implements IBPM00100UAService.activityApprovalLog
            Channel.activityApprovalLog(poParam)
        End Sub

        Public Function BeginactivityApprovalLog(ByVal poParam As BPM00101DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPM00100UAService.BeginactivityApprovalLog
            Return Channel.BeginactivityApprovalLog(poParam, callback, asyncState)
        End Function

        ''' <summary>
        ''' Calling End rethrows any fault of the log call; if it is skipped, a failure goes unseen.
        ''' </summary>
        Public Sub EndactivityApprovalLog(ByVal result As System.IAsyncResult) Implements IBPM00100UAService.EndactivityApprovalLog
            Channel.EndactivityApprovalLog(result)
        End Sub
    End Class
End Namespace
