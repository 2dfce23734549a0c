Imports System.Runtime.Serialization

Namespace BPI00100ServiceRef

    ''' <summary>
    ''' One e-form of the inquiry grid, and the record of the regular contract IBPI00100Service.
    ''' </summary>
    <DataContract(Name:="BPI00100DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPI00100Back"), Serializable()>
    Partial Public Class BPI00100DTO
        ''' <summary>
        ''' Every field is a string, dates and statuses included. These underscore names only match
        ''' data members of the service's BPI00100Back type, and an unmatched member arrives empty.
        ''' </summary>
        <DataMember()> Public Property _CPROPERTY_ID As String
        <DataMember()> Public Property _CTRANSACTION_CODE As String
        <DataMember()> Public Property _CTRANSACTION_NAME As String
        <DataMember()> Public Property _CREFERENCE_DATE As String
        <DataMember()> Public Property _CREFERENCE_NO As String
        <DataMember()> Public Property _CUNIT_TYPE As String
        <DataMember()> Public Property _CTENANT_ID As String
        <DataMember()> Public Property _CTENANT_NAME As String
        ''' <summary>
        ''' Each status arrives as a code with its _DESC text beside it, so showing the text needs
        ''' no separate lookup.
        ''' </summary>
        <DataMember()> Public Property _CTRANSACTION_STATUS As String
        <DataMember()> Public Property _CTRANSACTION_STATUS_DESC As String
        <DataMember()> Public Property _CWORKING_STATUS As String
        <DataMember()> Public Property _CWORKING_STATUS_DESC As String
    End Class

End Namespace
