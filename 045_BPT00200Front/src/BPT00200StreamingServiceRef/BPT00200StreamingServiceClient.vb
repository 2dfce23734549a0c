Imports System.ServiceModel
Imports System.ServiceModel.Channels

Namespace BPT00200StreamingServiceRef
    ''' <summary>
    ''' Client of BPT00200Service/BPT00200StreamingService.svc (IBPT00200StreamingService); each
    ''' list comes back as a message of BinaryFormatter chunks, read by R_StreamUtility.
    ''' </summary>
    Public Class BPT00200StreamingServiceClient
        Inherits ClientBase(Of IBPT00200StreamingService)
        Implements IBPT00200StreamingService

        ''' <summary>
        ''' The binding and the address are supplied by the caller, so no configuration is read.
        ''' BPT00200LookUp builds this client through R_ServiceClientWrapper with
        ''' e_ServiceClientType.Streaming.
        ''' </summary>
        Public Sub New(ByVal binding As Binding, ByVal remoteAddress As EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Every list operation here takes no arguments and returns the raw reply Message. The
        ''' caller must decode it, and because a Message body can be read only once, only one
        ''' consumer can read it.
        ''' </summary>
        Public Function getComboPropertyList() As Message Implements IBPT00200StreamingService.getComboPropertyList
            Return Channel.getComboPropertyList()
        End Function

        Public Function getComboUnitList() As Message Implements IBPT00200StreamingService.getComboUnitList
            Return Channel.getComboUnitList()
        End Function

        Public Function getTransactionList() As Message Implements IBPT00200StreamingService.getTransactionList
            Return Channel.getTransactionList()
        End Function

        ''' <summary>
        ''' The tenant query is not in the signature. It depends on the CPROPERTY_ID that
        ''' BPT00200LookUp puts into the streaming context before making this call.
        ''' </summary>
        Public Function getTenantList() As Message Implements IBPT00200StreamingService.getTenantList
            Return Channel.getTenantList()
        End Function

        Public Function getWorkingList() As Message Implements IBPT00200StreamingService.getWorkingList
            Return Channel.getWorkingList()
        End Function

        ''' <summary>
        ''' The async pairs take only a callback and a state object. The IAsyncResult returned by
        ''' each Begin must go to its own End on this client.
        ''' </summary>
        Public Function BegingetComboPropertyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200StreamingService.BegingetComboPropertyList
            Return Channel.BegingetComboPropertyList(callback, asyncState)
        End Function

        ''' <summary>
        ''' End blocks until the reply arrives and returns the same kind of single-read Message as
        ''' the synchronous call. Faults are rethrown here, not from Begin.
        ''' </summary>
        Public Function EndgetComboPropertyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IBPT00200StreamingService.EndgetComboPropertyList
            Return Channel.EndgetComboPropertyList(result)
        End Function

        Public Function BegingetComboUnitList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200StreamingService.BegingetComboUnitList
            Return Channel.BegingetComboUnitList(callback, asyncState)
        End Function

        Public Function EndgetComboUnitList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IBPT00200StreamingService.EndgetComboUnitList
            Return Channel.EndgetComboUnitList(result)
        End Function

        Public Function BegingetTransactionList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200StreamingService.BegingetTransactionList
            Return Channel.BegingetTransactionList(callback, asyncState)
        End Function

        Public Function EndgetTransactionList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IBPT00200StreamingService.EndgetTransactionList
            Return Channel.EndgetTransactionList(result)
        End Function

        ''' <summary>
        ''' This is the async form of the tenant list, so the same streaming-context requirement
        ''' applies.
        ''' </summary>
        Public Function BegingetTenantList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200StreamingService.BegingetTenantList
            Return Channel.BegingetTenantList(callback, asyncState)
        End Function

        Public Function EndgetTenantList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IBPT00200StreamingService.EndgetTenantList
            Return Channel.EndgetTenantList(result)
        End Function

        Public Function BegingetWorkingList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200StreamingService.BegingetWorkingList
            Return Channel.BegingetWorkingList(callback, asyncState)
        End Function

        ''' <summary>
        ''' Any fault from the working list surfaces from this End call, not from
        ''' BegingetWorkingList.
        ''' </summary>
        Public Function EndgetWorkingList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IBPT00200StreamingService.EndgetWorkingList
            Return Channel.EndgetWorkingList(result)
        End Function
    End Class
End Namespace
