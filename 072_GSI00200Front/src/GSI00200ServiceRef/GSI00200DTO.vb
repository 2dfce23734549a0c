Imports System.Runtime.Serialization

Namespace GSI00200ServiceRef

    ''' <summary>
    ''' The parameter with which a screen opens GSI00200 as its pop-up: mode 1 lists the changes of a
    ''' program (and table); any other mode those of one record by its key and reference values.
    ''' </summary>
    <DataContract(Name:="GSI00200DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSI00200Back"), Serializable()>
    Partial Public Class GSI00200DTO
        ''' <summary>
        ''' Each DataMember has no Name, so the data contract uses the property name itself, leading
        ''' underscore included, as the member name. Renaming any property here changes what is sent
        ''' and read, and the GSI00200Back contract has to use the same names.
        ''' </summary>
        <DataMember()> Public Property _cCompanyId As String
        <DataMember()> Public Property _cLangId As String
        <DataMember()> Public Property _cProgramId As String
        <DataMember()> Public Property _cTableId As String
        <DataMember()> Public Property _cGroupId As String
        ''' <summary>
        ''' An Integer left unset is 0, which is not 1, so a parameter built without setting _iMode
        ''' asks for the changes of one record rather than the program list.
        ''' </summary>
        <DataMember()> Public Property _iMode As Integer
        ''' <summary>
        ''' Keys and reference values come in ten numbered slots each, and any slot not set stays
        ''' Nothing.
        ''' </summary>
        <DataMember()> Public Property _cKeyValue1 As String
        <DataMember()> Public Property _cKeyValue2 As String
        <DataMember()> Public Property _cKeyValue3 As String
        <DataMember()> Public Property _cKeyValue4 As String
        <DataMember()> Public Property _cKeyValue5 As String
        <DataMember()> Public Property _cKeyValue6 As String
        <DataMember()> Public Property _cKeyValue7 As String
        <DataMember()> Public Property _cKeyValue8 As String
        <DataMember()> Public Property _cKeyValue9 As String
        <DataMember()> Public Property _cKeyValue10 As String
        <DataMember()> Public Property _cReferenceValue1 As String
        <DataMember()> Public Property _cReferenceValue2 As String
        <DataMember()> Public Property _cReferenceValue3 As String
        <DataMember()> Public Property _cReferenceValue4 As String
        <DataMember()> Public Property _cReferenceValue5 As String
        <DataMember()> Public Property _cReferenceValue6 As String
        <DataMember()> Public Property _cReferenceValue7 As String
        <DataMember()> Public Property _cReferenceValue8 As String
        <DataMember()> Public Property _cReferenceValue9 As String
        <DataMember()> Public Property _cReferenceValue10 As String
    End Class

End Namespace
