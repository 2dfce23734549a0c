Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports GST01100Back

''' <summary>
''' IGST01100Service through GST01100Cls; errors are collected and raised as service faults after the Try.
''' </summary>
Public Class GST01100Service
    Implements IGST01100Service

    ''' <summary>
    ''' Each operation of IGST01100Service creates its own GST01100Cls, passes the argument straight
    ''' to the method of the same name and returns its result unchanged, so this class keeps nothing
    ''' between calls. Exceptions are caught into an R_Exception and raised through
    ''' ConvertAndThrowToServiceExceptionIfErrors only after the Try. The three approval operations
    ''' take and return a GST01100DTO, while Validation returns an Integer.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As GST01100DTO) As GST01100DTO Implements IGST01100Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As GST01100DTO = Nothing
        Try
            loRtn = New GST01100Cls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' The check sits after End Try, so it runs outside the Catch and before loRtn is returned.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_Save(poEntity As GST01100DTO, poCRUDMode As eCRUDMode) As GST01100DTO Implements IGST01100Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As GST01100DTO = Nothing
        Try
            loRtn = New GST01100Cls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Nothing is returned, so the only sign that the delete worked is the absence of a fault.
    ''' </summary>
    Public Sub Svc_R_Delete(poEntity As GST01100DTO) Implements IGST01100Service.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            Call New GST01100Cls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Function GetApprovalDescription(poParam As GST01100DTO) As GST01100DTO Implements IGST01100Service.GetApprovalDescription
        Dim loEx As New R_Exception
        Dim loRtn As GST01100DTO = Nothing
        Try
            loRtn = New GST01100Cls().GetApprovalDescription(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' The same DTO type carries both the parameter and the answer, so the result fields must be
    ''' read from the returned object and not from poParam.
    ''' </summary>
    Public Function CheckApprovalUser(poParam As GST01100DTO) As GST01100DTO Implements IGST01100Service.CheckApprovalUser
        Dim loEx As New R_Exception
        Dim loRtn As GST01100DTO = Nothing
        Try
            loRtn = New GST01100Cls().CheckApprovalUser(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function CheckUserRight(poParam As GST01100DTO) As GST01100DTO Implements IGST01100Service.CheckUserRight
        Dim loEx As New R_Exception
        Dim loRtn As GST01100DTO = Nothing
        Try
            loRtn = New GST01100Cls().CheckUserRight(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Validation(poParam As GST01100DTO) As Integer Implements IGST01100Service.Validation
        Dim loEx As New R_Exception
        ' Nothing for an Integer is 0, so loRtn stays 0 unless Validation returns a value.
        Dim loRtn As Integer = Nothing
        Try
            loRtn = New GST01100Cls().Validation(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

End Class
