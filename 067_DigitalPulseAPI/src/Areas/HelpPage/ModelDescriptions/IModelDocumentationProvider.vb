Imports System
Imports System.Reflection

Namespace Areas.HelpPage.ModelDescriptions
    ''' <summary>
    ''' Contract for getting documentation text for a reflected member or for a type.
    ''' </summary>
    Public Interface IModelDocumentationProvider
        Function GetDocumentation(member As MemberInfo) As String
        Function GetDocumentation(type As Type) As String
    End Interface
End Namespace
