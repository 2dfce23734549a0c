Imports R_Common
Imports SAM01400Back

''' <summary>
''' SAM01400's system parameters through SAM01400Cls; errors are collected and raised as service
''' faults after the Try.
''' </summary>
Public Class SAM01400Service
    Implements ISAM01400Service

    ''' <summary>
    ''' A new SAM01400Cls per call reads the record keyed by poEntity, and the service holds no
    ''' state between calls.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As SAM01400DTO) As SAM01400DTO Implements ISAM01400Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As SAM01400DTO = Nothing
        Try
            loRtn = New SAM01400Cls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_Save(poEntity As SAM01400DTO, poCRUDMode As eCRUDMode) As SAM01400DTO Implements ISAM01400Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As SAM01400DTO = Nothing
        Try
            ' poCRUDMode is passed on unchanged; SAM01400Cls.R_Save decides what add and edit do.
            loRtn = New SAM01400Cls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Sub Svc_R_Delete(poEntity As SAM01400DTO) Implements ISAM01400Service.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            Call New SAM01400Cls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' CheckCompany takes no input from the client, and this wrapper only relays the Integer it
    ''' produces.
    ''' </summary>
    Public Function CheckCompany() As Integer Implements ISAM01400Service.CheckCompany
        Dim loEx As New R_Exception
        ' An Integer starts at 0, so lnRtn still holds 0 if CheckCompany fails before the
        ' assignment.
        Dim lnRtn As Integer
        Try
            lnRtn = New SAM01400Cls().CheckCompany()
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' If this call raises the collected error, that default 0 is never returned.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return lnRtn
    End Function
End Class
