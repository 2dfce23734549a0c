Imports System.Runtime.Serialization

Namespace SAM02600ServiceRef
    ''' <summary>
    ''' A platform as the service sends it: the serialized fields of SAM02600Back.SAM02600DTO.
    ''' </summary>
    <DataContract(Name:="SAM02600DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM02600Back"), Serializable()>
    Partial Public Class SAM02600DTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' IsRequired on every member makes deserialization fail when any field is missing from the
        ''' message; the underscored property names are the wire names, so renaming a property
        ''' breaks the contract.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CPLATFORM_ID As String
        <DataMember(IsRequired:=True)> Public Property _CPLATFORM_NAME As String
        <DataMember(IsRequired:=True)> Public Property _CPLATFORM_CUSTOMER_ID As String
        <DataMember(IsRequired:=True)> Public Property _CPLATFORM_APPLICATION_ID As String
        <DataMember(IsRequired:=True)> Public Property _CAPI_URL As String
        <DataMember(IsRequired:=True)> Public Property _CAPI_CLIENT_ID As String
        <DataMember(IsRequired:=True)> Public Property _CAPI_CLIENT_SECRET As String
        <DataMember(IsRequired:=True)> Public Property _CCREATE_BY As String
        ''' <summary>
        ''' Dates are not nullable, so an unset value travels as Date.MinValue.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _DCREATE_DATE As Date
        <DataMember(IsRequired:=True)> Public Property _CUPDATE_BY As String
        <DataMember(IsRequired:=True)> Public Property _DUPDATE_DATE As Date
        <DataMember(IsRequired:=True)> Public Property _CUSER_ID As String
        <DataMember(IsRequired:=True)> Public Property _CDATENOW As String
    End Class

    ''' <summary>
    ''' Result of Svc_R_GetRecordAsync: the reply is element 0 of the results.
    ''' </summary>
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the call's outputs; the reply is element 0.
        ''' </summary>
        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As SAM02600DTO
            Get
                ' Throws a TargetInvocationException on a failed call, or an
                ' InvalidOperationException on a cancelled one, before any cast.
                RaiseExceptionIfNecessary()
                ' CType throws InvalidCastException if element 0 is not a SAM02600DTO; Nothing
                ' passes through.
                Return CType(results(0), SAM02600DTO)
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

        ''' <summary>
        ''' Same access pattern as Svc_R_GetRecordCompletedEventArgs; the reply is the saved record
        ''' as the service returns it.
        ''' </summary>
        Public ReadOnly Property Result As SAM02600DTO
            Get
                RaiseExceptionIfNecessary()
                Return CType(results(0), SAM02600DTO)
            End Get
        End Property
    End Class
End Namespace
