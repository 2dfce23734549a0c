' Exposes record retrieval and saving of GSM01100DTO entities as service operations, each building
' a fresh GSM01100CLS and forwarding the entity to it. Exceptions raised inside the call are
' gathered into an R_Exception and passed through ConvertAndThrowToServiceExceptionIfErrors before
' the result is returned.
Imports R_Common
Imports R_BackEnd
Imports GSM01100Back
Imports System.ServiceModel
Imports R_DataObject
Imports GSM01100Common

Public Class GSM01100Service
    Implements IGSM01100Service

    Public Sub Svc_R_Delete(poEntity As GSM01100DTO) Implements IGSM01100Service.Svc_R_Delete

    End Sub

    Public Function Svc_R_GetRecord(poEntity As GSM01100DTO) As GSM01100DTO Implements IGSM01100Service.Svc_R_GetRecord
        Dim lcEx As New R_Exception
        Dim loCls As New GSM01100CLS
        Dim loResult As GSM01100DTO = Nothing

        Try
            loResult = loCls.R_GetRecord(poEntity)

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        ' This runs whether or not the call failed, and loResult is still Nothing when R_GetRecord
        ' threw.
        lcEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loResult
    End Function

    ''' <summary>
    ''' poCRUDMode is passed on unchanged, so any mode-specific handling is left to
    ''' GSM01100CLS.R_Save.
    ''' </summary>
    Public Function Svc_R_Save(poEntity As GSM01100DTO, poCRUDMode As R_Common.eCRUDMode) As GSM01100DTO Implements IGSM01100Service.Svc_R_Save
        Dim lcEx As New R_Exception
        Dim loCls As New GSM01100CLS
        Dim loResult As GSM01100DTO = Nothing

        Try
            loResult = loCls.R_Save(poEntity, poCRUDMode)

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loResult
    End Function
End Class
