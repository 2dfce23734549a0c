Imports System.ServiceModel
Imports System.ServiceModel.Activation
Imports R_Exception = R_Common.R_Exception
Imports R_Utility = R_Common.R_Utility

Public Class UserMenuService
    Implements IUserMenuService

    ''' <summary>
    ''' Deletes a user-menu record through UserMenuCls. The object is built before the Try, so its
    ''' constructor's errors are not collected in loException.
    ''' </summary>
    Public Sub Svc_R_Delete(poEntity As SAM01200Back.UserMenuDTO) Implements IUserMenuService.Svc_R_Delete
        Dim loException As New R_Exception
        Dim loCls As New SAM01200Back.UserMenuCls

        Try
            loCls.R_Delete(poEntity)
        Catch ex As Exception
            loException.Add(ex)
        End Try

        ' Runs after the Try on every path so that collected errors are surfaced.
        loException.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Function Svc_R_GetRecord(poEntity As SAM01200Back.UserMenuDTO) As SAM01200Back.UserMenuDTO Implements IUserMenuService.Svc_R_GetRecord
        Dim loException As New R_Exception
        Dim loCls As New SAM01200Back.UserMenuCls
        ' Starts as Nothing so it is assigned even when the lookup throws.
        Dim loResult As SAM01200Back.UserMenuDTO = Nothing

        Try
            loResult = loCls.R_GetRecord(poEntity)
        Catch ex As Exception
            loException.Add(ex)
        End Try

        ' Runs before the return, so a caller never receives a result from a failed lookup as a
        ' normal value.
        loException.ConvertAndThrowToServiceExceptionIfErrors()

        Return loResult
    End Function

    Public Function Svc_R_Save(poEntity As SAM01200Back.UserMenuDTO, poCRUDMode As R_Common.eCRUDMode) As SAM01200Back.UserMenuDTO Implements IUserMenuService.Svc_R_Save
        Dim loException As New R_Exception
        Dim loCls As New SAM01200Back.UserMenuCls
        Dim loResult As SAM01200Back.UserMenuDTO = Nothing

        Try
            ' Forwards the record and poCRUDMode unchanged and keeps whatever record R_Save
            ' returns.
            loResult = loCls.R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ConvertAndThrowToServiceExceptionIfErrors()

        Return loResult
    End Function

End Class
