Imports System.ServiceModel
Imports System.ServiceModel.Channels

Namespace AccessButtonServiceRef
    ''' <summary>
    ''' Client contract of AccessButtonService: the user's programs as Byte() chunks of
    ''' AccessButtonBack.ProgramDTO.
    ''' </summary>
    <ServiceContract(Name:="IAccessButtonService")>
    Public Interface IAccessButtonService
        ''' <summary>
        ''' Action and ReplyAction must match the server's contract for the call to reach
        ''' getProgramList.
        ''' </summary>
        <OperationContract(Action:="getProgramList", ReplyAction:="getProgramList")>
        <FaultContract(GetType(R_ServiceExceptions))>
        Function getProgramList() As Message
    End Interface

    ''' <summary>
    ''' The constructor with a binding and an address is the one
    ''' R_ServiceClientWrapper.R_GetServiceClient calls through Activator.CreateInstance.
    ''' </summary>
    Public Class AccessButtonServiceClient
        Inherits ClientBase(Of IAccessButtonService)

        Public Sub New(poBinding As Binding, poAddress As EndpointAddress)
            MyBase.New(poBinding, poAddress)
        End Sub

        ''' <summary>
        ''' Returns the raw Message so that MainForm can read its streamed body.
        ''' </summary>
        Public Function getProgramList() As Message
            Return Channel.getProgramList()
        End Function
    End Class
End Namespace
