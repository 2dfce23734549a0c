Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace R_Common
    ''' <summary>
    ''' One numbered error message, with optional details. The data member names are the ones the
    ''' clients' service references read (lcErrNo, lcErrDescp, llHasErrorDetail, loErrorDetails).
    ''' </summary>
    <Serializable(), DataContract()>
    Public Class R_Error
        <DataMember(IsRequired:=True)> Private lcErrNo As String
        <DataMember(IsRequired:=True)> Private lcErrDescp As String
        <DataMember(IsRequired:=True)> Private loErrorDetails As New List(Of R_ErrorDetail)

        Public Sub New(pcErrNo As String, pcErrDescp As String)
            lcErrNo = pcErrNo
            lcErrDescp = pcErrDescp
        End Sub

        Public ReadOnly Property ErrNo As String
            Get
                Return lcErrNo
            End Get
        End Property

        Public ReadOnly Property ErrDescp As String
            Get
                Return lcErrDescp
            End Get
        End Property

        Public ReadOnly Property ErrorDetails As List(Of R_ErrorDetail)
            Get
                Return loErrorDetails
            End Get
        End Property

        ''' <summary>
        ''' Follows ErrorDetails; the value received on the wire is not kept.
        ''' </summary>
        <DataMember(Name:="llHasErrorDetail", IsRequired:=True)>
        Public Property HasErrorDetail As Boolean
            Get
                Return loErrorDetails IsNot Nothing AndAlso loErrorDetails.Count > 0
            End Get
            Private Set(value As Boolean)
            End Set
        End Property
    End Class

    <Serializable(), DataContract()>
    Public Class R_ErrorDetail
        <DataMember(IsRequired:=True)> Private lcErrNo As String
        <DataMember(IsRequired:=True)> Private lcErrDescp As String

        Public Sub New(pcErrNo As String, pcErrDescp As String)
            lcErrNo = pcErrNo
            lcErrDescp = pcErrDescp
        End Sub

        Public ReadOnly Property ErrNo As String
            Get
                Return lcErrNo
            End Get
        End Property

        Public ReadOnly Property ErrDescp As String
            Get
                Return lcErrDescp
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Fault detail of every service operation: the errors of the server's R_Exception.
    ''' </summary>
    <DataContract()>
    Public Class R_ServiceExceptions
        <DataMember()> Public Property Exceptions As List(Of R_Error)

        Public Sub New(poErrors As List(Of R_Error))
            Exceptions = poErrors
        End Sub
    End Class

    ''' <summary>
    ''' Collects errors while a job runs; it is thrown, or sent to the client as a fault, once the
    ''' job is done.
    ''' </summary>
    Public Class R_Exception
        Inherits Exception

        Public ReadOnly Property ErrorList As New List(Of R_Error)

        Public ReadOnly Property Haserror As Boolean
            Get
                Return ErrorList.Count > 0
            End Get
        End Property

        ''' <summary>
        ''' One line "[no] text" per error.
        ''' </summary>
        Public Overrides ReadOnly Property Message As String
            Get
                Return String.Join(Environment.NewLine, ErrorList.Select(Function(x) "[" & x.ErrNo & "] " & x.ErrDescp))
            End Get
        End Property

        ''' <summary>
        ''' An R_Exception hands on its own errors; any other exception adds its message with no
        ''' number.
        ''' </summary>
        Public Sub Add(poException As Exception)
            If TypeOf poException Is R_Exception Then
                ErrorList.AddRange(CType(poException, R_Exception).ErrorList)
            Else
                ErrorList.Add(New R_Error("", poException.Message))
            End If
        End Sub

        Public Sub Add(pcErrNo As String, pcErrDescp As String)
            ErrorList.Add(New R_Error(pcErrNo, pcErrDescp))
        End Sub

        Public Sub Add(poError As R_Error)
            ErrorList.Add(poError)
        End Sub

        Public Sub ThrowExceptionIfErrors()
            If Haserror Then Throw Me
        End Sub

        Public Sub ConvertAndThrowToServiceExceptionIfErrors()
            If Haserror Then Throw New FaultException(Of R_ServiceExceptions)(New R_ServiceExceptions(ErrorList), Message)
        End Sub
    End Class
End Namespace
