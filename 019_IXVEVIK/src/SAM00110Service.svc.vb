Imports R_Common
Imports SAM00100Back

''' <summary>
''' Rate types of SAM00120 (SAM00100Service/SAM00110Service.svc) through SAM00110Cls.
''' </summary>
Public Class SAM00110Service
    Implements ISAM00110Service

    ''' <summary>
    ''' Passes poEntity to a fresh SAM00110Cls, so no business-object state is kept between
    ''' requests. loRtn starts as Nothing so it still holds a defined value when a failure skips the
    ''' assignment.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As SAM00110DTO) As SAM00110DTO Implements ISAM00110Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As SAM00110DTO = Nothing
        Try
            loRtn = New SAM00110Cls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' The caught exception is not rethrown in the Catch. It reaches the caller only if this
        ' call, made after the Try, raises it.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_Save(poEntity As SAM00110DTO, poCRUDMode As eCRUDMode) As SAM00110DTO Implements ISAM00110Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As SAM00110DTO = Nothing
        Try
            ' poCRUDMode is forwarded untouched, so whether this adds or edits is decided inside
            ' SAM00110Cls.R_Save.
            loRtn = New SAM00110Cls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Sub Svc_R_Delete(poEntity As SAM00110DTO) Implements ISAM00110Service.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            Call New SAM00110Cls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

End Class
