Imports R_Common
Imports SAM00200Back
Imports SAM00200Common

''' <summary>
''' Lines of business of SAM00200 (SAM00200Service/SAM00200Service.svc) through SAM00200Cls.
''' </summary>
Public Class SAM00200Service
    Implements ISAM00200Service

    ''' <summary>
    ''' Each call builds its own SAM00200Cls and hands the entity straight to R_GetRecord. This
    ''' class adds no checks of its own.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As SAM00200DTO) As SAM00200DTO Implements ISAM00200Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As SAM00200DTO = Nothing
        Try
            loRtn = New SAM00200Cls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_Save(poEntity As SAM00200DTO, poCRUDMode As eCRUDMode) As SAM00200DTO Implements ISAM00200Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As SAM00200DTO = Nothing
        Try
            ' The CRUD mode goes to SAM00200Cls.R_Save as given; add and edit are told apart
            ' there.
            loRtn = New SAM00200Cls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Sub Svc_R_Delete(poEntity As SAM00200DTO) Implements ISAM00200Service.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            ' Delete returns nothing, so success is known only from the absence of a raised error.
            Call New SAM00200Cls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Asks SAM00200Cls.checkLOB about one code. What True or False means is set by that method,
    ''' and this wrapper only relays it.
    ''' </summary>
    Public Function checkLOB(pcLOBCode As String) As Boolean Implements ISAM00200Service.checkLOB
        Dim loEx As New R_Exception
        ' A Boolean starts as False, so False is what llRtn holds if checkLOB fails before
        ' assigning.
        Dim llRtn As Boolean
        Try
            llRtn = New SAM00200Cls().checkLOB(pcLOBCode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return llRtn
    End Function
End Class
