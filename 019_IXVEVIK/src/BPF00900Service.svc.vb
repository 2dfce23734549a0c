Imports R_Common
Imports BPF00900Back

''' <summary>
''' Service of the approval popup BPF00900: each call uses its own BPF00900CLS, and back-end errors
''' are collected and raised as R_ServiceExceptions.
''' </summary>
Public Class BPF00900Service
    Implements IBPF00900Service

    ''' <summary>
    ''' Each request builds a new BPF00900CLS, so nothing carries over between calls. If the back
    ''' call throws, lnRtn keeps its default 0, but the line below raises the collected error before
    ''' the return.
    ''' </summary>
    Public Function captainValidate(poParam As BPF00900DTO) As Integer Implements IBPF00900Service.captainValidate
        Dim loEx As New R_Exception
        Dim lnRtn As Integer

        Try
            lnRtn = New BPF00900CLS().captainValidate(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return lnRtn
    End Function

    ''' <summary>
    ''' Returns nothing, so the caller learns the outcome only from whether a fault comes back.
    ''' </summary>
    Public Sub userValidate(poParam As BPF00900DTO) Implements IBPF00900Service.userValidate
        Dim loEx As New R_Exception

        Try
            Call New BPF00900CLS().userValidate(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' loRtn starts as Nothing and is returned only after the back call has succeeded.
    ''' </summary>
    Public Function RSP_GF_GET_ACTIVE_DATE(poParam As BPF00900DTO) As BPF00900DTO Implements IBPF00900Service.RSP_GF_GET_ACTIVE_DATE
        Dim loEx As New R_Exception
        Dim loRtn As BPF00900DTO = Nothing

        Try
            loRtn = New BPF00900CLS().RSP_GF_GET_ACTIVE_DATE(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function
End Class
