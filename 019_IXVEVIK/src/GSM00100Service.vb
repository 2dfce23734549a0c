Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports GSM00100Back

''' <summary>
''' SMTP settings of GSM00100 (GSM00100Service/GSM00100Service.svc) through GSM00100Cls.
''' </summary>
Public Class GSM00100Service
    Implements IGSM00100Service

    ''' <summary>
    ''' Follows the same steps as ServiceCall.R_Call, written out. The back call runs in a Try, and
    ''' any exception is added to loEx instead of escaping. loEx is converted and thrown after the
    ''' block, so loRtn is returned only when nothing was caught.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As GSM00100DTO) As GSM00100DTO Implements IGSM00100Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As GSM00100DTO = Nothing
        Try
            loRtn = New GSM00100Cls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' poCRUDMode goes to GSM00100Cls.R_Save unchanged. The caller gets back the DTO that R_Save
    ''' returns, not poEntity.
    ''' </summary>
    Public Function Svc_R_Save(poEntity As GSM00100DTO, poCRUDMode As eCRUDMode) As GSM00100DTO Implements IGSM00100Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As GSM00100DTO = Nothing
        Try
            loRtn = New GSM00100Cls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Sub Svc_R_Delete(poEntity As GSM00100DTO) Implements IGSM00100Service.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            Call New GSM00100Cls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Function CheckDelete(poParam As GSM00100DTO) As Boolean Implements IGSM00100Service.CheckDelete
        Dim loEx As New R_Exception
        ' A Boolean assigned Nothing is False, so loRtn starts as False and stays False when the
        ' check throws.
        Dim loRtn As Boolean = Nothing
        Try
            loRtn = New GSM00100Cls().CheckDelete(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Nothing is returned, so the caller learns of a failure in TestSendEmail only through the
    ''' error thrown from loEx.
    ''' </summary>
    Public Sub TestSendEmail(poParam As EmailDTO) Implements IGSM00100Service.TestSendEmail
        Dim loEx As New R_Exception
        Try
            Call New GSM00100Cls().TestSendEmail(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
End Class
