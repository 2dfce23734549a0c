Imports System.Runtime.Serialization

Namespace SAM0100ServiceRef
    ''' <summary>
    ''' A currency as SAM00100Service sends it: the serialized fields of SAM00100Back.SAM00100DTO.
    ''' </summary>
    <DataContract(Name:="SAM00100DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM00100Back"), Serializable()>
    Public Class SAM00100DTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' No Name is given, so the wire names equal the property names. Each member is required in
        ''' the incoming data.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CCURRENCY_CODE As String
        <DataMember(IsRequired:=True)> Public Property _CCURRENCY_NAME As String
        <DataMember(IsRequired:=True)> Public Property _CCURRENCY_SYMBOL As String
        <DataMember(IsRequired:=True)> Public Property _CUPDATE_BY As String
        ''' <summary>
        ''' The update and create dates are nullable Dates that may arrive as nil.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _DUPDATE_DATE As Nullable(Of Date)
        <DataMember(IsRequired:=True)> Public Property _CCREATE_BY As String
        <DataMember(IsRequired:=True)> Public Property _DCREATE_DATE As Nullable(Of Date)
        <DataMember(IsRequired:=True)> Public Property _CUSER_ID As String
        ''' <summary>
        ''' This is carried as a String, so its format is set by the service.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _DDATE As String
        <DataMember(IsRequired:=True)> Public Property _CCOMPANY_ID As String
    End Class
End Namespace
