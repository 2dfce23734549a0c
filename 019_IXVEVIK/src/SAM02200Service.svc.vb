Imports R_Common
Imports SAM02200Back

''' <summary>
''' Mail-merge templates of SAM02200 (SAM02200Service/SAM02200Service.svc) through SAM02200Cls.
''' </summary>
Public Class SAM02200Service
    Implements ISAM02200Service

    ''' <summary>
    ''' Each request builds a new SAM02200Cls and forwards poEntity to R_GetRecord; this service
    ''' holds no shared state.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As SAM02200DTO) As SAM02200DTO Implements ISAM02200Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As SAM02200DTO = Nothing
        Try
            loRtn = New SAM02200Cls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_Save(poEntity As SAM02200DTO, poCRUDMode As eCRUDMode) As SAM02200DTO Implements ISAM02200Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As SAM02200DTO = Nothing
        Try
            ' poCRUDMode is relayed as given, so the add or edit behaviour lives in
            ' SAM02200Cls.R_Save.
            loRtn = New SAM02200Cls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Sub Svc_R_Delete(poEntity As SAM02200DTO) Implements ISAM02200Service.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            Call New SAM02200Cls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Delete reports nothing back, so a missing error is the only sign it ran.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Forwards a SplitDTO to SAM02200Cls.saveSplitData. As a Sub it returns nothing, so the client
    ''' learns of failure only from the error raised after the Try.
    ''' </summary>
    Public Sub saveSplitData(poParam As SplitDTO) Implements ISAM02200Service.saveSplitData
        Dim loEx As New R_Exception
        Try
            Call New SAM02200Cls().saveSplitData(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Takes a single SaveFileDTO, unlike the two-parameter saveData of SAM02100, and hands it to
    ''' SAM02200Cls.saveData unchanged.
    ''' </summary>
    Public Sub saveData(poParam As SaveFileDTO) Implements ISAM02200Service.saveData
        Dim loEx As New R_Exception
        Try
            Call New SAM02200Cls().saveData(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
End Class
