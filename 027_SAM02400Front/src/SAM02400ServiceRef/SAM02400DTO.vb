Imports System.Runtime.Serialization

Namespace SAM02400ServiceRef
    ''' <summary>
    ''' An SMTP type as the service sends it: the serialized fields of SAM02400Back.SAM02400DTO.
    ''' </summary>
    <DataContract(Name:="SAM02400DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM02400Back"), Serializable()>
    Partial Public Class SAM02400DTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' IsRequired on every member makes deserialization fail when any of them is missing from
        ''' the message, so both sides must carry the same fields; without a Name on DataMember, the
        ''' underscored property name is the wire name, and renaming a property breaks the contract.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CCOMPANY_ID As String
        <DataMember(IsRequired:=True)> Public Property _CSMTP_TYPE_ID As String
        <DataMember(IsRequired:=True)> Public Property _CSMTP_ID As String
        <DataMember(IsRequired:=True)> Public Property _CSMTP_TYPE_DESCRIPTION As String
        <DataMember(IsRequired:=True)> Public Property _CCREATE_BY As String
        ''' <summary>
        ''' Date is not nullable, so an unset value is sent as Date.MinValue rather than as empty.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _DCREATE_DATE As Date
        <DataMember(IsRequired:=True)> Public Property _CUPDATE_BY As String
        <DataMember(IsRequired:=True)> Public Property _DUPDATE_DATE As Date
        <DataMember(IsRequired:=True)> Public Property _CUSER_ID As String
        ''' <summary>
        ''' Carried as a string, not a Date, so no date conversion happens on the wire.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CDATENOW As String
    End Class

    ''' <summary>
    ''' Result of Svc_R_GetRecordAsync: the reply is element 0 of the results.
    ''' </summary>
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' ReadOnly only fixes which array is referenced; its elements are still those passed in by
        ''' the proxy.
        ''' </summary>
        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As SAM02400DTO
            Get
                ' Throws when the call failed or was cancelled, so Result is only readable on
                ' success.
                RaiseExceptionIfNecessary()
                ' CType throws InvalidCastException if element 0 is not a SAM02400DTO; Nothing
                ' passes through as Nothing.
                Return CType(results(0), SAM02400DTO)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result of Svc_R_SaveAsync: the reply is element 0 of the results.
    ''' </summary>
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As SAM02400DTO
            Get
                ' Same guard as Svc_R_GetRecordCompletedEventArgs.
                RaiseExceptionIfNecessary()
                ' The save reply is the record as the service sends it back, cast the same way.
                Return CType(results(0), SAM02400DTO)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result of CheckSMTPIdAsync: the reply is element 0 of the results.
    ''' </summary>
    Public Class CheckSMTPIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As String
            Get
                ' Same guard as the other result classes.
                RaiseExceptionIfNecessary()
                ' The reply here is a plain string, not a DTO.
                Return CType(results(0), String)
            End Get
        End Property
    End Class
End Namespace
