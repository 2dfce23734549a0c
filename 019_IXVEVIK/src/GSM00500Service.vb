Imports R_Common
Imports GSM00500Back

''' <summary>
''' Department service of GSM00500: each call builds its own GSM00500Cls and hands its errors on
''' as FaultException(Of R_ServiceExceptions).
''' </summary>
Public Class GSM00500Service
    Implements IGSM00500Service

    ''' <summary>
    ''' Each member here hands a lambda to ServiceCall.R_Call, and GSM00500Cls is constructed inside
    ''' that lambda. An error in the constructor is therefore caught and converted just like one in
    ''' the method.
    ''' </summary>
    Public Function Svc_R_GetRecord(ByVal poEntity As GSM00500DTO) As GSM00500DTO Implements IGSM00500Service.Svc_R_GetRecord
        Return R_Call(Function() New GSM00500Cls().R_GetRecord(poEntity))
    End Function

    Public Function Svc_R_Save(ByVal poEntity As GSM00500DTO, ByVal poCRUDMode As eCRUDMode) As GSM00500DTO Implements IGSM00500Service.Svc_R_Save
        Return R_Call(Function() New GSM00500Cls().R_Save(poEntity, poCRUDMode))
    End Function

    ''' <summary>
    ''' Sub lambdas use the Action overload of R_Call. It wraps them in a Function that returns True
    ''' and then discards that value.
    ''' </summary>
    Public Sub Svc_R_Delete(ByVal poEntity As GSM00500DTO) Implements IGSM00500Service.Svc_R_Delete
        R_Call(Sub() Call New GSM00500Cls().R_Delete(poEntity))
    End Sub

    ''' <summary>
    ''' The Integer comes straight from CheckLevelChild. If that call throws, the error is thrown
    ''' before R_Call's default of 0 can be returned.
    ''' </summary>
    Public Function CheckLevelChild(ByVal poParam As GSM00500DTO) As Integer Implements IGSM00500Service.CheckLevelChild
        Return R_Call(Function() New GSM00500Cls().CheckLevelChild(poParam))
    End Function

    Public Function ActivateProcess(ByVal poParam As GSM00500DTO) As GSM00500DTO Implements IGSM00500Service.ActivateProcess
        Return R_Call(Function() New GSM00500Cls().ActivateProcess(poParam))
    End Function

    ''' <summary>
    ''' Company and user arrive as plain strings, not a DTO, and are passed on unchanged.
    ''' </summary>
    Public Sub InitializeDepartment(ByVal pcCompId As String, ByVal pcUserId As String) Implements IGSM00500Service.InitializeDepartment
        R_Call(Sub() Call New GSM00500Cls().InitializeDepartment(pcCompId, pcUserId))
    End Sub

    Public Function CheckLoad(ByVal pcCompId As String) As Boolean Implements IGSM00500Service.CheckLoad
        Return R_Call(Function() New GSM00500Cls().CheckLoad(pcCompId))
    End Function

    ''' <summary>
    ''' Returns the DTO produced by the move call as it is; poParam is passed through unchanged.
    ''' </summary>
    Public Function RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(ByVal poParam As GSM00500DTO) As GSM00500DTO Implements IGSM00500Service.RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT
        Return R_Call(Function() New GSM00500Cls().RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(poParam))
    End Function
End Class

''' <summary>
''' Record service of GSM00510: users of a department added and deleted through GSM00510Cls.
''' </summary>
Public Class GSM00510Service
    Implements IGSM00510Service

    ''' <summary>
    ''' GSM00510Service repeats R_Call's steps inline rather than calling it: Try, collect into
    ''' loEx, convert and throw, then return.
    ''' </summary>
    Public Function Svc_R_GetRecord(ByVal poEntity As GSM00510DTO) As GSM00510DTO Implements IGSM00510Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As GSM00510DTO = Nothing
        Try
            loRtn = New GSM00510Cls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' The caller receives the DTO returned by GSM00510Cls.R_Save; poCRUDMode is passed through
    ''' unchanged.
    ''' </summary>
    Public Function Svc_R_Save(ByVal poEntity As GSM00510DTO, ByVal poCRUDMode As eCRUDMode) As GSM00510DTO Implements IGSM00510Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As GSM00510DTO = Nothing
        Try
            loRtn = New GSM00510Cls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' As a Sub, success is signalled only by the absence of a thrown error.
    ''' </summary>
    Public Sub Svc_R_Delete(ByVal poEntity As GSM00510DTO) Implements IGSM00510Service.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            Call New GSM00510Cls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
End Class
