Imports System.ServiceModel
Imports System.ServiceModel.Activation
Imports R_Exception = R_Common.R_Exception
Imports R_Utility = R_Common.R_Utility
Imports R_BackGlobalVar = R_BackEnd.R_BackGlobalVar
''' <summary>
''' Exposes IGST0220Service over GST0220Cls from SAM01400Back: record delete, read and save, plus
''' two lists, one of user exceptions and one of users. Each operation builds its own GST0220Cls,
''' calls one method and returns that result. Exceptions go into an R_Exception, which
''' ConvertAndThrowToServiceExceptionIfErrors raises after the Try.
''' </summary>
Public Class GST0220Service
    Implements IGST0220Service


    ''' <summary>
    ''' There is no result, so completing without a fault is the only signal that the delete
    ''' succeeded.
    ''' </summary>
    Public Sub Svc_R_Delete(poEntity As SAM01400Back.GST0220DTO) Implements IGST0220Service.Svc_R_Delete
        Dim loException As New R_Exception()
        Try
            Dim loCls As New SAM01400Back.GST0220Cls
            loCls.R_Delete(poEntity)
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Function Svc_R_GetRecord(poEntity As SAM01400Back.GST0220DTO) As SAM01400Back.GST0220DTO Implements IGST0220Service.Svc_R_GetRecord
        ' loRtn is declared without a value, so it is still Nothing if R_GetRecord threw. The
        ' error check runs before Return.
        Dim loRtn As SAM01400Back.GST0220DTO
        Dim loEx As New R_Exception
        Try
            Dim loCls As New SAM01400Back.GST0220Cls()
            loRtn = loCls.R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' The eCRUDMode is passed through untouched for GST0220Cls to act on.
    ''' </summary>
    Public Function Svc_R_Save(poEntity As SAM01400Back.GST0220DTO, poCRUDMode As R_Common.eCRUDMode) As SAM01400Back.GST0220DTO Implements IGST0220Service.Svc_R_Save
        Dim loRtn As SAM01400Back.GST0220DTO
        Dim loEx As New R_Exception
        Try
            Dim loCls As New SAM01400Back.GST0220Cls()
            loRtn = loCls.R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' It takes no argument, so the rows are chosen by GST0220Cls alone, and the returned list is
    ''' passed on as it is.
    ''' </summary>
    Public Function svcGetUserExceptionList() As System.Collections.Generic.List(Of SAM01400Back.GST0220DTO) Implements IGST0220Service.svcGetUserExceptionList
        Dim loRtn As List(Of SAM01400Back.GST0220DTO)
        Dim loEx As R_Common.R_Exception = New R_Common.R_Exception()
        Try
            Dim loCls As New SAM01400Back.GST0220Cls
            loRtn = loCls.fGetUserExceptionList()
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Its rows are GST0220UserDTO, a different type from the exception list.
    ''' </summary>
    Public Function svcGetUserList() As System.Collections.Generic.List(Of SAM01400Back.GST0220UserDTO) Implements IGST0220Service.svcGetUserList
        Dim loRtn As List(Of SAM01400Back.GST0220UserDTO)
        Dim loEx As R_Common.R_Exception = New R_Common.R_Exception()
        Try
            Dim loCls As New SAM01400Back.GST0220Cls
            loRtn = loCls.fGetUserList()
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

End Class
