' Implements the ISAM02700Service operations by handing the get, save and delete of a SAM02700DTO
' to a new SAM02700Cls on each call. Each method gathers any exception into an R_Exception and
' then calls ConvertAndThrowToServiceExceptionIfErrors. Failures therefore leave the service
' through that conversion rather than as raw exceptions.
Imports R_Common
Imports R_BackEnd
Imports SAM02700Common
Imports SAM02700Back


Public Class SAM02700Service
    Implements ISAM02700Service

    Public Function Svc_R_GetRecord(poEntity As SAM02700DTO) As SAM02700DTO Implements ISAM02700Service.Svc_R_GetRecord
        Dim loException As New R_Exception
        Dim loGetObj As New SAM02700Cls
        Dim loResult As SAM02700DTO = Nothing

        Try
            ' If this call throws, loResult stays Nothing, and the error check after the Try runs
            ' before the return.
            loResult = loGetObj.R_GetRecord(poEntity)
        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    Public Function Svc_R_Save(poEntity As SAM02700DTO, poCRUDMode As eCRUDMode) As SAM02700DTO Implements ISAM02700Service.Svc_R_Save
        Dim loException As New R_Exception
        Dim loClass As New SAM02700Cls
        Dim loResult As SAM02700DTO = Nothing
        Try
            ' poCRUDMode is passed through unchanged to R_Save together with the entity.
            loResult = loClass.R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function
    Public Sub Svc_R_Delete(poEntity As SAM02700DTO) Implements ISAM02700Service.Svc_R_Delete

        Dim loException As New R_Exception
        Dim loDelObj As New SAM02700Cls

        Try
            loDelObj.R_Delete(poEntity)
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
End Class
