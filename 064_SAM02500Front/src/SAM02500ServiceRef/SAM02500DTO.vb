Imports System.Runtime.Serialization

Namespace SAM02500ServiceRef
    ''' <summary>
    ''' An outbox message as the service sends it: the serialized fields of SAM02500Back.SAM02500DTO, a
    ''' C# class whose auto-property fields are named &lt;NAME&gt;k__BackingField on the wire.
    ''' </summary>
    <DataContract(Name:="SAM02500DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM02500Back"), Serializable()>
    Partial Public Class SAM02500DTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' Name sets the wire element, so the property name may differ freely. With no Order set,
        ''' the serializer sorts these members alphabetically by wire name, which here means by the
        ''' name inside the angle brackets, not by source order.
        ''' </summary>
        <DataMember(Name:="<CCOMPANY_ID>k__BackingField", IsRequired:=True)> Public Property _CCOMPANY_ID As String
        ''' <summary>
        ''' IsRequired makes deserialization fail if this element, or any other member here, is
        ''' missing from the data.
        ''' </summary>
        <DataMember(Name:="<CEMAIL_ID>k__BackingField", IsRequired:=True)> Public Property _CEMAIL_ID As String
        <DataMember(Name:="<CEMAIL_FROM>k__BackingField", IsRequired:=True)> Public Property _CEMAIL_FROM As String
        <DataMember(Name:="<CEMAIL_TO>k__BackingField", IsRequired:=True)> Public Property _CEMAIL_TO As String
        <DataMember(Name:="<CEMAIL_CC>k__BackingField", IsRequired:=True)> Public Property _CEMAIL_CC As String
        <DataMember(Name:="<CEMAIL_BCC>k__BackingField", IsRequired:=True)> Public Property _CEMAIL_BCC As String
        <DataMember(Name:="<CEMAIL_SUBJECT>k__BackingField", IsRequired:=True)> Public Property _CEMAIL_SUBJECT As String
        <DataMember(Name:="<CEMAIL_BODY>k__BackingField", IsRequired:=True)> Public Property _CEMAIL_BODY As String
        ''' <summary>
        ''' Flags travel as Boolean, unlike the date-like fields below, which travel as strings.
        ''' </summary>
        <DataMember(Name:="<LFLAG_PRIORITY>k__BackingField", IsRequired:=True)> Public Property _LFLAG_PRIORITY As Boolean
        ''' <summary>
        ''' This is carried as a String, so any date format is set by the service, not parsed here.
        ''' </summary>
        <DataMember(Name:="<CVALID_UNTIL>k__BackingField", IsRequired:=True)> Public Property _CVALID_UNTIL As String
        <DataMember(Name:="<LFLAG_ERROR>k__BackingField", IsRequired:=True)> Public Property _LFLAG_ERROR As Boolean
        <DataMember(Name:="<CERROR_MESSAGE>k__BackingField", IsRequired:=True)> Public Property _CERROR_MESSAGE As String
        <DataMember(Name:="<CSTATUS>k__BackingField", IsRequired:=True)> Public Property _CSTATUS As String
        ''' <summary>
        ''' The process date is also a String.
        ''' </summary>
        <DataMember(Name:="<CPROCESS_DATE>k__BackingField", IsRequired:=True)> Public Property _CPROCESS_DATE As String
        <DataMember(Name:="<LFLAG_HTML>k__BackingField", IsRequired:=True)> Public Property _LFLAG_HTML As Boolean
        <DataMember(Name:="<CSMTP_ID>k__BackingField", IsRequired:=True)> Public Property _CSMTP_ID As String
        <DataMember(Name:="<CPROGRAM_ID>k__BackingField", IsRequired:=True)> Public Property _CPROGRAM_ID As String
        <DataMember(Name:="<LFLAG_ACTIVE>k__BackingField", IsRequired:=True)> Public Property _LFLAG_ACTIVE As Boolean
        <DataMember(Name:="<CSMTP_TYPE_ID>k__BackingField", IsRequired:=True)> Public Property _CSMTP_TYPE_ID As String
        ''' <summary>
        ''' This is the only real date field. As a nullable Date it must be present but may be nil.
        ''' </summary>
        <DataMember(Name:="<DCREATE_DATE>k__BackingField", IsRequired:=True)> Public Property _DCREATE_DATE As Date?
        <DataMember(Name:="<CUSER_ID>k__BackingField", IsRequired:=True)> Public Property _CUSER_ID As String
        ''' <summary>
        ''' This is a String, kept apart from the nullable DCREATE_DATE above.
        ''' </summary>
        <DataMember(Name:="<CDATENOW>k__BackingField", IsRequired:=True)> Public Property _CDATENOW As String
        <DataMember(Name:="<CUSER_NAME>k__BackingField", IsRequired:=True)> Public Property _CUSER_NAME As String
        <DataMember(Name:="<CPROGRAM_NAME>k__BackingField", IsRequired:=True)> Public Property _CPROGRAM_NAME As String
    End Class

    ''' <summary>
    ''' Result of Svc_R_GetRecordAsync: the reply is element 0 of the results.
    ''' </summary>
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Element 0 holds the SAM02500DTO reply.
        ''' </summary>
        Private ReadOnly results() As Object

        ''' <summary>
        ''' The exception, cancelled flag and userState go to the base class, which reports them
        ''' through Error, Cancelled and UserState.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As SAM02500DTO
            Get
                ' This throws for a failed or cancelled call, so the cast below runs only after a
                ' success.
                RaiseExceptionIfNecessary()
                ' A Nothing reply comes back as Nothing, and a reply of another type throws an
                ' InvalidCastException.
                Return CType(results(0), SAM02500DTO)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result of Svc_R_SaveAsync: the reply is element 0 of the results.
    ''' </summary>
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' This has the same layout as the record result above, with the saved DTO at index 0.
        ''' </summary>
        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As SAM02500DTO
            Get
                ' Errors and cancellation surface here rather than when the event is raised.
                RaiseExceptionIfNecessary()
                ' The DTO returned is the one the service sent back after the save.
                Return CType(results(0), SAM02500DTO)
            End Get
        End Property
    End Class
End Namespace
