' Exposes BPT00300 record operations (get, save, delete), workflow actions (approve, reject,
' redraft, submit) and a few lookups as service methods. Each one forwards to the method of the
' same name on a new BPT00300BACK.BPT00300CLS. Every method follows one pattern: create an
' R_Exception collector, call the back end inside Try, add any caught exception to the collector,
' then call ConvertAndThrowToServiceExceptionIfErrors before returning. A fresh back-end object is
' built for every call, so this class keeps no state between requests.
Imports BPT00300MODEL = BPT00300Common


''' <summary>
''' The three Svc_R_ methods fulfil the R_IServicebase contract for BPT00300DTO. The remaining
''' members come from IBPT00300Service.
''' </summary>
Public Class BPT00300Service
    Implements IBPT00300Service


    ''' <summary>
    ''' Delete returns nothing, so the caller learns the outcome only from the error check after the
    ''' Try block.
    ''' </summary>
    Public Sub Svc_R_Delete(poEntity As BPT00300BACK.BPT00300DTO) Implements R_BackEnd.R_IServicebase(Of BPT00300BACK.BPT00300DTO).Svc_R_Delete
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        Try
            loBPT00300.R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' This call must come after the Try block. The catch only records the exception, so
        ' removing this call would swallow the failure and the caller would see success.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Function Svc_R_GetRecord(poEntity As BPT00300BACK.BPT00300DTO) As BPT00300BACK.BPT00300DTO Implements R_BackEnd.R_IServicebase(Of BPT00300BACK.BPT00300DTO).Svc_R_GetRecord
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        ' This is set to Nothing so that the variable still has a defined value at the Return if
        ' the back-end call throws before assigning it.
        Dim loRtn As BPT00300BACK.BPT00300DTO = Nothing
        Try
            loRtn = loBPT00300.R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' poCRUDMode is handed to the back end unchanged along with the entity. The DTO that R_Save
    ''' returns, not poEntity, is what the caller receives.
    ''' </summary>
    Public Function Svc_R_Save(poEntity As BPT00300BACK.BPT00300DTO, poCRUDMode As R_Common.eCRUDMode) As BPT00300BACK.BPT00300DTO Implements R_BackEnd.R_IServicebase(Of BPT00300BACK.BPT00300DTO).Svc_R_Save
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        Dim loRtn As BPT00300BACK.BPT00300DTO = Nothing
        Try
            loRtn = loBPT00300.R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' The workflow actions are Subs. They pass the whole DTO to the back end and return no data to
    ''' the caller.
    ''' </summary>
    Public Sub doApproveProcess(poParam As BPT00300BACK.BPT00300DTO) Implements IBPT00300Service.doApproveProcess
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        Try
            loBPT00300.doApproveProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Sub doRejectProcess(poParam As BPT00300BACK.BPT00300DTO) Implements IBPT00300Service.doRejectProcess
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        Try
            loBPT00300.doRejectProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' This method takes a plain String instead of a DTO. The string is forwarded as is, with no
    ''' check here for Nothing or empty.
    ''' </summary>
    Public Function getDefaultTermCondition(poParam As String) As BPT00300BACK.BPT00300DTO Implements IBPT00300Service.getDefaultTermCondition
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        Dim loRtn As BPT00300BACK.BPT00300DTO = Nothing
        Try
            loRtn = loBPT00300.getDefaultTermCondition(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' The result is whatever DTO the back end returns. This layer adds nothing to it.
    ''' </summary>
    Public Function getReferenceNo(poParam As BPT00300BACK.BPT00300DTO) As BPT00300BACK.BPT00300DTO Implements IBPT00300Service.getReferenceNo
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        Dim loRtn As BPT00300BACK.BPT00300DTO = Nothing
        Try
            loRtn = loBPT00300.getReferenceNo(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function getEnableApproveReject(poParam As String) As Boolean Implements IBPT00300Service.getEnableApproveReject
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        ' A Boolean starts as False. If the back-end call fails before assigning, False is the
        ' value held when the error check runs.
        Dim llRtn As Boolean
        Try
            llRtn = loBPT00300.getEnableApproveReject(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return llRtn
    End Function

    Public Sub doRedraftProcess(poParam As BPT00300BACK.BPT00300DTO) Implements IBPT00300Service.doRedraftProcess
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        Try
            loBPT00300.doRedraftProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Sub doSubmitProcess(poParam As BPT00300BACK.BPT00300DTO) Implements IBPT00300Service.doSubmitProcess
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        Try
            loBPT00300.doSubmitProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' This follows the same Boolean pattern as getEnableApproveReject, but the input is a full DTO
    ''' rather than a String.
    ''' </summary>
    Public Function checkEditFromTenantApps(poParam As BPT00300BACK.BPT00300DTO) As Boolean Implements IBPT00300Service.checkEditFromTenantApps
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        Dim llRtn As Boolean
        Try
            llRtn = loBPT00300.checkEditFromTenantApps(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return llRtn
    End Function

End Class
