' Provides get, save and delete for BPM00200DTO records by delegating each call to a new
' BPM00200CLS. Exceptions are captured in an R_Exception and rethrown as a service fault only
' after the back-end call finishes.
Imports System.ServiceModel
Imports R_BackEnd
Imports BPM00200Back
Imports R_Common

Public Class BPM00200Service
    Implements IBPM00200Service

    Public Sub Svc_R_Delete(poEntity As BPM00200Back.BPM00200DTO) Implements IBPM00200Service.Svc_R_Delete
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00200Back.BPM00200CLS()

        Try
            loClass.R_Delete(poEntity)

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub


    ''' <summary>
    ''' The entity passed in carries the key the back end uses to load the record. The loaded DTO is
    ''' returned.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As BPM00200Back.BPM00200DTO) As BPM00200Back.BPM00200DTO Implements IBPM00200Service.Svc_R_GetRecord
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00200Back.BPM00200CLS()
        Dim loResult As BPM00200Back.BPM00200DTO = Nothing

        Try
            loResult = loClass.R_GetRecord(poEntity)

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    Public Function Svc_R_Save(poEntity As BPM00200Back.BPM00200DTO, poCRUDMode As R_Common.eCRUDMode) As BPM00200Back.BPM00200DTO Implements IBPM00200Service.Svc_R_Save
        Dim lcEx As New R_Exception
        Dim loClass As New BPM00200Back.BPM00200CLS()
        Dim loResult As BPM00200Back.BPM00200DTO = Nothing

        Try
            ' poCRUDMode selects the save mode inside BPM00200CLS. A Nothing loResult is returned
            ' only when the back end itself returns Nothing without throwing.
            loResult = loClass.R_Save(poEntity, poCRUDMode)

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

End Class
