Imports System.ServiceModel
Imports System.ServiceModel.Activation
Imports R_Exception = R_Common.R_Exception
Imports R_Utility = R_Common.R_Utility
Imports R_BackGlobalVar = R_BackEnd.R_BackGlobalVar

Public Class SAM01500Service
    Implements ISAM01500Service


    Public Sub Svc_R_Delete(poEntity As SAM01500Back.SAM01500DTO) Implements ISAM01500Service.Svc_R_Delete
        Dim loException As New R_Exception()
        ' Built outside the Try, so only failures from the calls inside are collected.
        Dim loCls As New SAM01500Back.SAM01500Cls

        Try
            loCls.R_Delete(poEntity)
        Catch ex As Exception
            loException.Add(ex)
        End Try

        ' Runs after the Try on every path, so a collected error is not lost.
        loException.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
    Public Function Svc_R_GetRecord(poEntity As SAM01500Back.SAM01500DTO) As SAM01500Back.SAM01500DTO Implements ISAM01500Service.Svc_R_GetRecord
        Dim loException As New R_Exception()
        Dim loRtn As SAM01500Back.SAM01500DTO = Nothing

        Try
            ' The back-end object is created inside the Try here, so a failing constructor is
            ' collected along with any lookup error.
            loRtn = New SAM01500Back.SAM01500Cls().R_GetRecord(poEntity)
        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function
    Public Function Svc_R_Save(poEntity As SAM01500Back.SAM01500DTO, poCRUDMode As R_Common.eCRUDMode) As SAM01500Back.SAM01500DTO Implements ISAM01500Service.Svc_R_Save
        Dim loException As New R_Exception()
        Dim loRtn As SAM01500Back.SAM01500DTO = Nothing

        Try
            ' Passes poEntity and poCRUDMode through unchanged and returns the record R_Save gives
            ' back.
            loRtn = New SAM01500Back.SAM01500Cls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

End Class
