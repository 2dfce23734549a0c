' Handles single BPM00101DTO records for user assignments: get, save, delete, and writing an
' activity approval log. Each call creates its own BPM00100UserAssignmentCLS and delegates to it.
' Exceptions are collected in an R_Exception and turned into a service fault after the Try block,
' so nothing is thrown from inside it.
Imports System.ServiceModel
Imports R_BackEnd
Imports BPM00100Back
Imports R_Common

Public Class BPM00100UAService
    Implements IBPM00100UAService

    Public Sub Svc_R_Delete(poEntity As BPM00100Back.BPM00101DTO) Implements IBPM00100UAService.Svc_R_Delete
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00100Back.BPM00100UserAssignmentCLS()

        Try
            ' Deletion is done by the user-assignment class, which works on BPM00101DTO records,
            ' not on the property-level BPM00100DTO.
            loClass.R_Delete(poEntity)

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub


    Public Function Svc_R_GetRecord(poEntity As BPM00100Back.BPM00101DTO) As BPM00100Back.BPM00101DTO Implements IBPM00100UAService.Svc_R_GetRecord
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00100Back.BPM00100UserAssignmentCLS()
        Dim loResult As BPM00100Back.BPM00101DTO = Nothing

        Try
            loResult = loClass.R_GetRecord(poEntity)

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    ''' <summary>
    ''' The saved record returned by the back end is what the client receives. If the save throws,
    ''' the fault is raised before this value is returned.
    ''' </summary>
    Public Function Svc_R_Save(poEntity As BPM00100Back.BPM00101DTO, poCRUDMode As R_Common.eCRUDMode) As BPM00100Back.BPM00101DTO Implements IBPM00100UAService.Svc_R_Save
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00100Back.BPM00100UserAssignmentCLS()
        Dim loResult As BPM00100Back.BPM00101DTO = Nothing

        Try
            loResult = loClass.R_Save(poEntity, poCRUDMode)

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    ''' <summary>
    ''' This has no return value. The client learns about a failure only through the service fault
    ''' raised after the Try block.
    ''' </summary>
    Public Sub activityApprovalLog(poParam As BPM00100Back.BPM00101DTO) Implements IBPM00100UAService.activityApprovalLog
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00100Back.BPM00100UserAssignmentCLS()

        Try
            loClass.activityApprovalLog(poParam)

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
End Class
