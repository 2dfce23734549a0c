Imports System.Runtime.Serialization

Namespace SAM00200ServiceRef
    ''' <summary>
    ''' A line of business as SAM00200Service sends it: the serialized fields of
    ''' SAM00200Common.SAM00200DTO.
    ''' </summary>
    <DataContract(Name:="SAM00200DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM00200Common"), Serializable()>
    Public Class SAM00200DTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' IsRequired makes deserialization fail when a reply lacks any of these members, so the
        ''' service's SAM00200Common type must keep every one of them.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CLOB_CODE As String
        <DataMember(IsRequired:=True)> Public Property _CLOB_NAME As String
        <DataMember(IsRequired:=True)> Public Property _LACTIVE_FLAG As Boolean
        <DataMember(IsRequired:=True)> Public Property _CCREATE_BY As String
        ''' <summary>
        ''' The create and update dates are nullable, so a null date from the service reads as
        ''' Nothing rather than the zero Date.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _DCREATE_DATE As Nullable(Of Date)
        <DataMember(IsRequired:=True)> Public Property _CUPDATE_BY As String
        <DataMember(IsRequired:=True)> Public Property _DUPDATE_DATE As Nullable(Of Date)
        <DataMember(IsRequired:=True)> Public Property _CUSER_ID As String
        ''' <summary>
        ''' _DDATE is text, not a Date, and this class imposes no format on it.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _DDATE As String
    End Class
End Namespace

Namespace SAM00200StreamingServiceRef
    Public Class getLOBListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The results array is assigned once in the constructor, and Result reads only its first
        ''' slot.
        ''' </summary>
        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' This throws for a failed or cancelled call before the first result slot is read,
                ' so a failed call never reaches the Message cast.
                RaiseExceptionIfNecessary()
                Return CType(results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
End Namespace
