Namespace GSM01300ServiceRef
    ''' <summary>WCF client of GSM01300Service; each call goes to the channel that ClientBase opens on first use.</summary>
    Partial Public Class GSM01300ServiceClient
        Inherits System.ServiceModel.ClientBase(Of IGSM01300Service)
        Implements IGSM01300Service

        ''' <summary>
        ''' The caller supplies the binding and endpoint address, and ClientBase keeps them to build
        ''' the channel when it is first needed.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Forwarded as is to the channel: the DTO sent selects the record, and the returned DTO
        ''' carries it.
        ''' </summary>
        Public Function Svc_R_GetRecord(poEntity As GSM01300DTO) As GSM01300DTO Implements IGSM01300Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        ''' <summary>
        ''' Each Begin method returns at once. Its IAsyncResult must later be passed to the matching
        ''' End method to get the result or the error.
        ''' </summary>
        Public Function BeginSvc_R_GetRecord(poEntity As GSM01300DTO, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult Implements IGSM01300Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Blocks until the read finishes if it has not yet, then returns the record or rethrows
        ''' the service's fault.
        ''' </summary>
        Public Function EndSvc_R_GetRecord(result As System.IAsyncResult) As GSM01300DTO Implements IGSM01300Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' poCRUDMode is sent alongside the entity, so the same operation covers both adding and
        ''' editing.
        ''' </summary>
        Public Function Svc_R_Save(poEntity As GSM01300DTO, poCRUDMode As R_Common.eCRUDMode) As GSM01300DTO Implements IGSM01300Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        Public Function BeginSvc_R_Save(poEntity As GSM01300DTO, poCRUDMode As R_Common.eCRUDMode, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult Implements IGSM01300Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Public Function EndSvc_R_Save(result As System.IAsyncResult) As GSM01300DTO Implements IGSM01300Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' A delete returns no value, and success is known only because no exception is raised.
        ''' </summary>
        Public Sub Svc_R_Delete(poEntity As GSM01300DTO) Implements IGSM01300Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        Public Function BeginSvc_R_Delete(poEntity As GSM01300DTO, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult Implements IGSM01300Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Even with no return value, End must be called, because an error from the asynchronous
        ''' delete is raised here.
        ''' </summary>
        Public Sub EndSvc_R_Delete(result As System.IAsyncResult) Implements IGSM01300Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub

        ''' <summary>
        ''' Uses the same forwarding pattern as the record calls: a GSM01300DTO goes in and one
        ''' comes back, with faults passed through unchanged.
        ''' </summary>
        Public Function GetCentralizedDataCondition(poParam As GSM01300DTO) As GSM01300DTO Implements IGSM01300Service.GetCentralizedDataCondition
            Return Channel.GetCentralizedDataCondition(poParam)
        End Function

        Public Function BeginGetCentralizedDataCondition(poParam As GSM01300DTO, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult Implements IGSM01300Service.BeginGetCentralizedDataCondition
            Return Channel.BeginGetCentralizedDataCondition(poParam, callback, asyncState)
        End Function

        Public Function EndGetCentralizedDataCondition(result As System.IAsyncResult) As GSM01300DTO Implements IGSM01300Service.EndGetCentralizedDataCondition
            Return Channel.EndGetCentralizedDataCondition(result)
        End Function
    End Class
End Namespace
