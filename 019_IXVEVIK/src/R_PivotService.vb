Imports R_Common
Imports R_BackEnd

''' <summary>
''' Pivot layout templates; a new R_PivotBack serves each call.
''' </summary>
Public Class R_PivotService
    Implements IR_PivotService

    ''' <summary>
    ''' Every operation builds a new R_PivotBack, so no back-end instance carries over from one call
    ''' to the next. Errors are held in loEx and rethrown as a fault only after the Try.
    ''' </summary>
    Public Function Svc_R_LoadPivotTemplate(poPivotPar As R_PivotPar) As R_PivotPar Implements IR_PivotService.Svc_R_LoadPivotTemplate
        Dim loEx As New R_Exception
        Dim loRtn As R_PivotPar = Nothing

        Try
            loRtn = New R_PivotBack().R_LoadPivotTemplate(poPivotPar)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Returns the list from R_LoadPivotTemplateList as it is; on failure the client gets a fault,
    ''' not Nothing.
    ''' </summary>
    Public Function Svc_R_LoadPivotTemplateList(poPivotPar As R_PivotPar) As List(Of R_PivotPar) Implements IR_PivotService.Svc_R_LoadPivotTemplateList
        Dim loEx As New R_Exception
        Dim loRtn As List(Of R_PivotPar) = Nothing

        Try
            loRtn = New R_PivotBack().R_LoadPivotTemplateList(poPivotPar)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Success is signalled only by the absence of a fault, since the Sub returns nothing.
    ''' </summary>
    Public Sub Svc_R_DeletePivotTemplate(poPivotPar As R_PivotPar) Implements IR_PivotService.Svc_R_DeletePivotTemplate
        Dim loEx As New R_Exception

        Try
            Call New R_PivotBack().R_DeletePivotTemplate(poPivotPar)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' pcMode is passed to R_SavePivotTemplate untouched; this layer does not check its value.
    ''' </summary>
    Public Sub Svc_R_SavePivotTemplate(poPivotPar As R_PivotPar, pcMode As String) Implements IR_PivotService.Svc_R_SavePivotTemplate
        Dim loEx As New R_Exception

        Try
            Call New R_PivotBack().R_SavePivotTemplate(poPivotPar, pcMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
End Class
