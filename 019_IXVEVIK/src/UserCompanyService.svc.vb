Imports System.ServiceModel
Imports System.ServiceModel.Activation
Imports R_Exception = R_Common.R_Exception
Imports R_Utility = R_Common.R_Utility
Imports R_BackGlobalVar = R_BackEnd.R_BackGlobalVar

Public Class UserCompanyService
    Implements IUserCompanyService

    ''' <summary>
    ''' Deletes a user-company record through a fresh UserCompanyCls. The object is created outside
    ''' the Try, so only R_Delete's failures are collected.
    ''' </summary>
    Public Sub Svc_R_Delete(poEntity As SAM01200Back.UserCompanyDTO) Implements IUserCompanyService.Svc_R_Delete
        Dim loException As New R_Exception
        Dim loCls As New SAM01200Back.UserCompanyCls

        Try
            loCls.R_Delete(poEntity)
        Catch ex As Exception
            loException.Add(ex)
        End Try

        ' Runs on both paths, so a caught error still reaches the caller.
        loException.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Function Svc_R_GetRecord(poEntity As SAM01200Back.UserCompanyDTO) As SAM01200Back.UserCompanyDTO Implements IUserCompanyService.Svc_R_GetRecord
        Dim loException As New R_Exception
        Dim loCls As New SAM01200Back.UserCompanyCls
        ' Set to Nothing up front so it holds a defined value even if R_GetRecord throws.
        Dim loResult As SAM01200Back.UserCompanyDTO = Nothing

        Try
            loResult = loCls.R_GetRecord(poEntity)
        Catch ex As Exception
            loException.Add(ex)
        End Try

        ' Called before the return, so a failed lookup never reaches the Return line as a normal
        ' result.
        loException.ConvertAndThrowToServiceExceptionIfErrors()

        Return loResult
    End Function

    Public Function Svc_R_Save(poEntity As SAM01200Back.UserCompanyDTO, poCRUDMode As R_Common.eCRUDMode) As SAM01200Back.UserCompanyDTO Implements IUserCompanyService.Svc_R_Save
        Dim loException As New R_Exception
        Dim loCls As New SAM01200Back.UserCompanyCls
        Dim loResult As SAM01200Back.UserCompanyDTO = Nothing

        Try
            ' The record and poCRUDMode go to R_Save as they are, so that call decides between add
            ' and update.
            loResult = loCls.R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ConvertAndThrowToServiceExceptionIfErrors()

        Return loResult
    End Function

End Class
