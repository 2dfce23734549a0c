Imports System.ServiceModel
Imports System.ServiceModel.Channels

Namespace BPT00200StreamingServiceRef
    ''' <summary>
    ''' Client of BPT00200Service/BPT00200StreamingService.svc (IBPT00200StreamingService); each
    ''' list comes back as a message of BinaryFormatter chunks, read by R_StreamUtility.
    ''' </summary>
    Public Class BPT00200StreamingServiceClient
        Inherits ClientBase(Of IBPT00200StreamingService)

        Public Sub New(ByVal binding As Binding, ByVal remoteAddress As EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        Public Function getComboPropertyList() As Message
            Return Channel.getComboPropertyList()
        End Function

        Public Function getComboUnitList() As Message
            Return Channel.getComboUnitList()
        End Function

        Public Function getTransactionList() As Message
            Return Channel.getTransactionList()
        End Function

        Public Function getTenantList() As Message
            Return Channel.getTenantList()
        End Function

        Public Function getWorkingList() As Message
            Return Channel.getWorkingList()
        End Function
    End Class
End Namespace
