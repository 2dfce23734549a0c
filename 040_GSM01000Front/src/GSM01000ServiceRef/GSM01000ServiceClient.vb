Namespace GSM01000ServiceRef
    ''' <summary>WCF client of GSM01000Service; each call goes to the channel that ClientBase opens on first use.</summary>
    Partial Public Class GSM01000ServiceClient
        Inherits System.ServiceModel.ClientBase(Of IGSM01000Service)
        Implements IGSM01000Service

        ''' <summary>
        ''' Takes the binding and address from the caller instead of reading an endpoint from the
        ''' application config, so the server address can be chosen at run time.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Blocks the calling thread until the reply is deserialized. The returned DTO is a
        ''' separate object built from the reply, so values the server filled in appear there and
        ''' not in poEntity.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As GSM01000DTO) As GSM01000DTO Implements IGSM01000Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        ''' <summary>
        ''' Returns at once. The callback runs on a worker thread when the reply arrives, and
        ''' EndSvc_R_GetRecord must then be called with this same IAsyncResult to get the record or
        ''' the error.
        ''' </summary>
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As GSM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01000Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Any fault or communication error from the call is rethrown here rather than in
        ''' BeginSvc_R_GetRecord. The method blocks if the reply has not arrived yet.
        ''' </summary>
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM01000DTO Implements IGSM01000Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' Sends poCRUDMode alongside the entity in the same request. The return value is the DTO
        ''' from the server's reply, not the instance that was passed in.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As GSM01000DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM01000DTO Implements IGSM01000Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        Public Function BeginSvc_R_Save(ByVal poEntity As GSM01000DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01000Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM01000DTO Implements IGSM01000Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' No value comes back, so a call that completes without an exception is the only sign of
        ''' success.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As GSM01000DTO) Implements IGSM01000Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        Public Function BeginSvc_R_Delete(ByVal poEntity As GSM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01000Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must be called even though there is no result, because this is where a server fault for
        ''' the delete is thrown.
        ''' </summary>
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements IGSM01000Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub

        ''' <summary>
        ''' Sends the whole list in a single request and returns nothing; an empty list is still
        ''' sent as a message.
        ''' </summary>
        Public Sub Dummy(ByVal poPar As System.Collections.Generic.List(Of GSM01000CmbDTO)) Implements IGSM01000Service.Dummy
            Channel.Dummy(poPar)
        End Sub

        Public Function BeginDummy(ByVal poPar As System.Collections.Generic.List(Of GSM01000CmbDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01000Service.BeginDummy
            Return Channel.BeginDummy(poPar, callback, asyncState)
        End Function

        Public Sub EndDummy(ByVal result As System.IAsyncResult) Implements IGSM01000Service.EndDummy
            Channel.EndDummy(result)
        End Sub

        ''' <summary>
        ''' Returns the server's Boolean answer for poParam. A fault is thrown rather than turned
        ''' into False, so callers need both a check of the value and an exception handler.
        ''' </summary>
        Public Function cekApproval(ByVal poParam As GSM01000DTO) As Boolean Implements IGSM01000Service.cekApproval
            Return Channel.cekApproval(poParam)
        End Function

        Public Function BegincekApproval(ByVal poParam As GSM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01000Service.BegincekApproval
            Return Channel.BegincekApproval(poParam, callback, asyncState)
        End Function

        Public Function EndcekApproval(ByVal result As System.IAsyncResult) As Boolean Implements IGSM01000Service.EndcekApproval
            Return Channel.EndcekApproval(result)
        End Function

        ''' <summary>
        ''' Passes only the company ID string and waits for an empty reply; callers learn of failure
        ''' only through an exception.
        ''' </summary>
        Public Sub generateNumbering(ByVal pcCompId As String) Implements IGSM01000Service.generateNumbering
            Channel.generateNumbering(pcCompId)
        End Sub

        Public Function BegingenerateNumbering(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01000Service.BegingenerateNumbering
            Return Channel.BegingenerateNumbering(pcCompId, callback, asyncState)
        End Function

        Public Sub EndgenerateNumbering(ByVal result As System.IAsyncResult) Implements IGSM01000Service.EndgenerateNumbering
            Channel.EndgenerateNumbering(result)
        End Sub

        ''' <summary>
        ''' Keyed by the company ID alone, unlike cekNumbering, which sends a full GSM01000DTO.
        ''' </summary>
        Public Function NumberingHasUsedInTransaction(ByVal pcCompId As String) As Boolean Implements IGSM01000Service.NumberingHasUsedInTransaction
            Return Channel.NumberingHasUsedInTransaction(pcCompId)
        End Function

        Public Function BeginNumberingHasUsedInTransaction(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01000Service.BeginNumberingHasUsedInTransaction
            Return Channel.BeginNumberingHasUsedInTransaction(pcCompId, callback, asyncState)
        End Function

        Public Function EndNumberingHasUsedInTransaction(ByVal result As System.IAsyncResult) As Boolean Implements IGSM01000Service.EndNumberingHasUsedInTransaction
            Return Channel.EndNumberingHasUsedInTransaction(result)
        End Function

        Public Function cekNumbering(ByVal poParam As GSM01000DTO) As Boolean Implements IGSM01000Service.cekNumbering
            Return Channel.cekNumbering(poParam)
        End Function

        Public Function BegincekNumbering(ByVal poParam As GSM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01000Service.BegincekNumbering
            Return Channel.BegincekNumbering(poParam, callback, asyncState)
        End Function

        Public Function EndcekNumbering(ByVal result As System.IAsyncResult) As Boolean Implements IGSM01000Service.EndcekNumbering
            Return Channel.EndcekNumbering(result)
        End Function

        ''' <summary>
        ''' Both codes are sent as plain strings, company first and transaction second. Swapping the
        ''' two arguments still compiles because they share a type.
        ''' </summary>
        Public Function getRestrictFlag(ByVal pcCompId As String, ByVal pcTransCd As String) As Boolean Implements IGSM01000Service.getRestrictFlag
            Return Channel.getRestrictFlag(pcCompId, pcTransCd)
        End Function

        Public Function BegingetRestrictFlag(ByVal pcCompId As String, ByVal pcTransCd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01000Service.BegingetRestrictFlag
            Return Channel.BegingetRestrictFlag(pcCompId, pcTransCd, callback, asyncState)
        End Function

        ''' <summary>
        ''' Like the other End methods, this one must receive the IAsyncResult returned by
        ''' BegingetRestrictFlag on this client, not one from another operation.
        ''' </summary>
        Public Function EndgetRestrictFlag(ByVal result As System.IAsyncResult) As Boolean Implements IGSM01000Service.EndgetRestrictFlag
            Return Channel.EndgetRestrictFlag(result)
        End Function
    End Class
End Namespace
