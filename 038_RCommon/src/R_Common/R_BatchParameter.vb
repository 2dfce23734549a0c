' Serializable batch request: company, user, target class name, an untyped Object payload and
' key-value user parameters.
Namespace R_Common

    <Serializable()>
    Public Structure R_BatchParameter

        Public COMPANY_ID As String
        Public USER_ID As String
        Public ClassName As String
        Public BigObject As Object

        Public UserParameters As List(Of R_KeyValue)
    End Structure
End Namespace
