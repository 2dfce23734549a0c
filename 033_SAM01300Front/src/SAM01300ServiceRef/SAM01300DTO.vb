Imports System.Runtime.Serialization

Namespace SAM01300ServiceRef
    ''' <summary>
    ''' A session lock as SAM01300Service sends it: the serialized fields of SAM01300Back.SAM01300DTO.
    ''' </summary>
    <DataContract(Name:="SAM01300DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01300Back"), Serializable()>
    Public Class SAM01300DTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' IsRequired on every member means a message missing any field fails to deserialize; the
        ''' underscored names are the wire names.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CCOMPANY_ID As String
        <DataMember(IsRequired:=True)> Public Property _CCOMPANY_NAME As String
        <DataMember(IsRequired:=True)> Public Property _CUSER_ID As String
        <DataMember(IsRequired:=True)> Public Property _CUSER_NAME As String
        <DataMember(IsRequired:=True)> Public Property _CCOMPUTER_ID As String
        ''' <summary>
        ''' Nullable dates let a lock without a login or activity time come through as Nothing
        ''' instead of Date.MinValue.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _DLOGIN_DATE As Nullable(Of Date)
        <DataMember(IsRequired:=True)> Public Property _DLAST_ACTIVITY_DATE As Nullable(Of Date)
    End Class

    ''' <summary>
    ''' Result of Svc_R_GetRecordAsync: the reply is element 0 of the results.
    ''' </summary>
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As SAM01300DTO
            Get
                ' Throws on a failed or cancelled call before the cast; a wrong element type
                ' throws InvalidCastException.
                RaiseExceptionIfNecessary()
                Return CType(results(0), SAM01300DTO)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Inherits the record result, so Result is read the same way, and a handler that takes
    ''' Svc_R_GetRecordCompletedEventArgs also accepts save results.
    ''' </summary>
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits Svc_R_GetRecordCompletedEventArgs

        ''' <summary>
        ''' Passes everything to the base class; nothing else is stored.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
End Namespace
