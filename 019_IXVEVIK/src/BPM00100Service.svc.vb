' Exposes non-streaming operations for BPM00100 records: get, save, delete, and an active/inactive
' switch. Each call creates its own BPM00100CLS, passes its arguments straight to it, and collects
' any exception in an R_Exception. That exception is rethrown as a service fault after the Try
' block, so the client sees back-end errors as faults, not as empty results.
Imports System.ServiceModel
Imports R_BackEnd
Imports BPM00100Back
Imports BPM00100Common
Imports R_Common
Imports System.ServiceModel.Channels

Public Class BPM00100Service
    Implements IBPM00100Service

    ''' <summary>
    ''' pcAction is passed unchanged to the back end, which decides what the action string means for
    ''' the record in poParam.
    ''' </summary>
    Public Function ActiveInactive(poParam As BPM00100DTO, pcAction As String) As Object Implements IBPM00100Service.ActiveInactive
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00100Back.BPM00100CLS()

        Try
            loClass.ActiveInactive(poParam, pcAction)

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Function

    Public Sub Svc_R_Delete(poEntity As BPM00100Back.BPM00100DTO) Implements IBPM00100Service.Svc_R_Delete
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00100Back.BPM00100CLS()

        Try
            ' The back end performs the delete. A failure there reaches the client only through
            ' the conversion below.
            loClass.R_Delete(poEntity)

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Function Svc_R_GetRecord(poEntity As BPM00100Back.BPM00100DTO) As BPM00100Back.BPM00100DTO Implements IBPM00100Service.Svc_R_GetRecord
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00100Back.BPM00100CLS()
        Dim loResult As BPM00100Back.BPM00100DTO = Nothing

        Try
            ' loResult stays Nothing if the back end throws, but in that case the conversion below
            ' throws before the return is reached.
            loResult = loClass.R_GetRecord(poEntity)

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    ''' <summary>
    ''' poCRUDMode tells the back end which save mode applies. The returned DTO is whatever the back
    ''' end produced, not the poEntity that was passed in.
    ''' </summary>
    Public Function Svc_R_Save(poEntity As BPM00100Back.BPM00100DTO, poCRUDMode As R_Common.eCRUDMode) As BPM00100Back.BPM00100DTO Implements IBPM00100Service.Svc_R_Save
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00100Back.BPM00100CLS()
        Dim loResult As BPM00100Back.BPM00100DTO = Nothing

        Try
            loResult = loClass.R_Save(poEntity, poCRUDMode)

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function
End Class
