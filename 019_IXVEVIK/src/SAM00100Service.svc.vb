Imports R_Common
Imports SAM00100Back

''' <summary>
''' Currencies of SAM00100 (SAM00100Service/SAM00100Service.svc) through SAM00100Cls.
''' </summary>
Public Class SAM00100Service
    Implements ISAM00100Service

    ''' <summary>
    ''' Each member builds a new SAM00100Cls and returns its answer only when no error was
    ''' collected; otherwise the collected exception leaves as a service fault.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As SAM00100DTO) As SAM00100DTO Implements ISAM00100Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As SAM00100DTO = Nothing
        Try
            loRtn = New SAM00100Cls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' poCRUDMode is forwarded as received, and the reply is the entity R_Save returns.
    ''' </summary>
    Public Function Svc_R_Save(poEntity As SAM00100DTO, poCRUDMode As eCRUDMode) As SAM00100DTO Implements ISAM00100Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As SAM00100DTO = Nothing
        Try
            loRtn = New SAM00100Cls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Nothing is returned, so success is the absence of a fault.
    ''' </summary>
    Public Sub Svc_R_Delete(poEntity As SAM00100DTO) Implements ISAM00100Service.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            Call New SAM00100Cls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Takes only a currency code, and the Boolean is SAM00100Cls.checkCurr's answer. Because
    ''' errors become faults, False never stands for a failed call.
    ''' </summary>
    Public Function checkCurr(pcCurrCode As String) As Boolean Implements ISAM00100Service.checkCurr
        Dim loEx As New R_Exception
        Dim llRtn As Boolean
        Try
            llRtn = New SAM00100Cls().checkCurr(pcCurrCode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return llRtn
    End Function

    ''' <summary>
    ''' Uses the same code-only parameter as checkCurr. Its Boolean comes from SAM00100Cls.checkDel,
    ''' apart from Svc_R_Delete, which takes the whole DTO.
    ''' </summary>
    Public Function checkDel(pcCurrCode As String) As Boolean Implements ISAM00100Service.checkDel
        Dim loEx As New R_Exception
        Dim llRtn As Boolean
        Try
            llRtn = New SAM00100Cls().checkDel(pcCurrCode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return llRtn
    End Function
End Class
