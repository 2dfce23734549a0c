Imports System.ServiceModel
Imports System.ServiceModel.Activation
Imports R_Exception = R_Common.R_Exception
Imports R_Utility = R_Common.R_Utility
Imports R_BackGlobalVar = R_BackEnd.R_BackGlobalVar
Public Class GST0200Service
    Implements IGST0200Service


    ''' <summary>
    ''' Deletes the given record through a new GST0200Cls. Any exception from that call is caught
    ''' and stored in loException, so it does not leave the method directly.
    ''' </summary>
    Public Sub Svc_R_Delete(poEntity As SAM01400Back.GST0200DTO) Implements IGST0200Service.Svc_R_Delete
        Dim loException As New R_Exception()
        Try
            Dim loCls As New SAM01400Back.GST0200Cls
            loCls.R_Delete(poEntity)
        Catch ex As Exception
            loException.Add(ex)
        End Try
        ' This runs after the Try whether or not the delete failed, so the errors gathered in
        ' loException are the only route by which a failure reaches the caller.
        loException.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Returns whatever GST0200Cls.R_GetRecord yields for poEntity. Each call builds its own
    ''' back-end object, so no state is shared between requests.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As SAM01400Back.GST0200DTO) As SAM01400Back.GST0200DTO Implements IGST0200Service.Svc_R_GetRecord
        Dim loRtn As SAM01400Back.GST0200DTO
        Dim loEx As New R_Exception
        Try
            Dim loCls As New SAM01400Back.GST0200Cls()
            loRtn = loCls.R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Passes the record and poCRUDMode unchanged to R_Save and returns its result. Whether the
    ''' call adds or updates is decided there, not here.
    ''' </summary>
    Public Function Svc_R_Save(poEntity As SAM01400Back.GST0200DTO, poCRUDMode As R_Common.eCRUDMode) As SAM01400Back.GST0200DTO Implements IGST0200Service.Svc_R_Save
        Dim loRtn As SAM01400Back.GST0200DTO
        Dim loEx As New R_Exception
        Try
            Dim loCls As New SAM01400Back.GST0200Cls()
            loRtn = loCls.R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

End Class
