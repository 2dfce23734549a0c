' Serves BPR00100 email lookups through a service contract, each delegating to a new BPR00100CLS;
' one lookup takes a BPR00100DTO and the other a plain string. Both collect any exception in an
' R_Exception and call ConvertAndThrowToServiceExceptionIfErrors after the Try block, before
' returning.
Imports R_Common
Imports BPR00100Back

Public Class BPR00100Service
    Implements IBPR00100Service

    Public Sub Svc_R_Delete(ByVal poEntity As BPR00100DTO) Implements IBPR00100Service.Svc_R_Delete

    End Sub

    Public Function Svc_R_GetRecord(ByVal poEntity As BPR00100DTO) As BPR00100DTO Implements IBPR00100Service.Svc_R_GetRecord

    End Function

    Public Function Svc_R_Save(ByVal poEntity As BPR00100DTO, ByVal poCRUDMode As eCRUDMode) As BPR00100DTO Implements IBPR00100Service.Svc_R_Save

    End Function

    Public Function getEmailIdAndFormat(ByVal poParam As BPR00100DTO) As BPR00100DTO Implements IBPR00100Service.getEmailIdAndFormat
        Dim loEx As New R_Exception
        Dim loCls As New BPR00100CLS
        ' The new DTO is replaced by the back-end result. It stays only when the call throws, and
        ' then the collected error goes through ConvertAndThrowToServiceExceptionIfErrors before
        ' the return.
        Dim loResult As New BPR00100DTO

        Try
            loResult = loCls.getEmailIdAndFormat(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    Public Function getEmailFormat(ByVal poParam As String) As BPR00100DTO Implements IBPR00100Service.getEmailFormat
        Dim loEx As New R_Exception
        Dim loCls As New BPR00100CLS
        Dim loResult As New BPR00100DTO

        Try
            loResult = loCls.getEmailFormat(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

End Class
