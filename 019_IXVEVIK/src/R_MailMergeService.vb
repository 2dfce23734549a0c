' Provides mail merge service operations that delegate to a new R_MailMergeBack on each call. One
' returns the template list for the given R_MailMergePar, and the other returns a document as a
' byte array. Both gather exceptions into an R_Exception and call
' ConvertAndThrowToServiceExceptionIfErrors before returning the result.
Imports R_Common
Imports R_BackEnd
Imports System.ServiceModel

Public Class R_MailMergeService
    Implements IR_MailMergeService

    ''' <summary>
    ''' Load Mail Merge Template List
    ''' </summary>
    Public Function Svc_R_LoadMailMergeTemplateList(poMailMergePar As R_MailMergePar) As List(Of R_MailMergePar) Implements IR_MailMergeService.Svc_R_LoadMailMergeTemplateList
        Dim lcEx As New R_Exception
        Dim result As List(Of R_MailMergePar) = Nothing

        Try
            result = New R_MailMergeBack().R_LoadMailMergeTemplateList(poMailMergePar)

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return result
    End Function

    ''' <summary>
    ''' Load Mail Merge Document 
    ''' </summary>
    Public Function R_LoadMailMergeDoc(poMailMergePar As R_MailMergePar) As Byte() Implements IR_MailMergeService.R_LoadMailMergeDoc
        Dim lcEx As New R_Exception
        Dim result As Byte() = Nothing

        Try
            ' The whole document is returned as a single byte array rather than as a chunked
            ' streaming message.
            result = New R_MailMergeBack().R_LoadMailMergeDoc(poMailMergePar)

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return result
    End Function

End Class
