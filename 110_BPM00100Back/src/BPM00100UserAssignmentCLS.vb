Imports R_BackEnd
Imports R_Common
Imports BPM00100Common

''' <summary>
''' Business object of the users of a property (BPM_PROPERTY_USER) and of the activity approval log.
''' Add, edit and delete run RSP_BP_MAINTAIN_PROPERTY_USER, which refuses a user assigned twice and
''' an end date before the start date. The front hands the user who saves in CLANG_ID.
''' </summary>
Public Class BPM00100UserAssignmentCLS
    Inherits R_BusinessObject(Of BPM00101DTO)

    ''' <summary>
    ''' Finds the assignment by property and user, not by company; the result is Nothing when the
    ''' user is not assigned to the property.
    ''' </summary>
    Protected Overrides Function R_Display(poEntity As BPM00101DTO) As BPM00101DTO
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loRtn As BPM00101DTO = Nothing

        Try
            loRtn = loDb.SqlExecObjectQuery(Of BPM00101DTO)("SELECT CCOMPANY_ID, CPROPERTY_ID, CUSER_ID, LTIME_LIMITATION, CSTART_DATE, CEND_DATE " &
                                                           "FROM BPM_PROPERTY_USER WHERE CPROPERTY_ID = {0} AND CUSER_ID = {1}",
                                                           loDb.GetConnection(), True, poEntity.CPROPERTY_ID, poEntity.CUSER_ID).FirstOrDefault()
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors caught above are rethrown here, so a failed read never hands back the Nothing in
        ' loRtn.
        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    Protected Overrides Sub R_Saving(poNewEntity As BPM00101DTO, poCRUDMode As eCRUDMode)
        ' Every mode other than AddMode is sent as "EDIT".
        Maintain(poNewEntity, If(poCRUDMode = eCRUDMode.AddMode, "ADD", "EDIT"))
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As BPM00101DTO)
        Maintain(poEntity, "DELETE")
    End Sub

    Private Sub Maintain(poEntity As BPM00101DTO, pcAction As String)
        Dim loEx As New R_Exception

        Try
            With poEntity
                ' The eight values bind by position to @p0..@p7. The time limitation flag goes as
                ' 1 or 0 and the yyyyMMdd text dates go as they are; DSTART_DATE and DEND_DATE are
                ' not sent. CLANG_ID goes as @p6 and the action last, and any Nothing goes in as
                ' NULL.
                ExecNonQuery("EXEC RSP_BP_MAINTAIN_PROPERTY_USER @p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7",
                             .CCOMPANY_ID, .CPROPERTY_ID, .CUSER_ID, If(.LTIME_LIMITATION, 1, 0), .CSTART_DATE, .CEND_DATE, .CLANG_ID, pcAction)
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Public Function GetList_BPM_PROPERTY_USER(pcPropertyId As String) As List(Of BPM00100StreamDTO)
        ' Fills CUSER_ID, LTIME_LIMITATION and the text dates of the stream rows; an unknown
        ' property gives an empty list.
        Return GetList("SELECT CUSER_ID, LTIME_LIMITATION, CSTART_DATE, CEND_DATE FROM BPM_PROPERTY_USER WHERE CPROPERTY_ID = {0} ORDER BY CUSER_ID", pcPropertyId)
    End Function

    ''' <summary>
    ''' Users of the company the property belongs to.
    ''' </summary>
    Public Function GetCmbUser(pcPropertyId As String) As List(Of BPM00100StreamDTO)
        ' Reaches the company through BPM_PROPERTY, and a user appears once for each matching
        ' SAM_USER_COMPANY row; an unknown property gives no rows.
        Return GetList("SELECT A.CUSER_ID AS CCODE, A.CUSER_NAME AS CNAME FROM SAM_USER A " &
                       "INNER JOIN SAM_USER_COMPANY B ON B.CUSER_ID = A.CUSER_ID " &
                       "INNER JOIN BPM_PROPERTY C ON C.CCOMPANY_ID = B.CCOMPANY_ID " &
                       "WHERE C.CPROPERTY_ID = {0} ORDER BY A.CUSER_ID", pcPropertyId)
    End Function

    Public Function GetAllUserforLinQ() As List(Of BPM00100StreamDTO)
        ' Lists every user of SAM_USER, with no company filter.
        Return GetList("SELECT CUSER_ID AS CCODE, CUSER_NAME AS CNAME FROM SAM_USER ORDER BY CUSER_ID")
    End Function

    ''' <summary>
    ''' poValues goes to SqlExecObjectQuery as one array that fills {0}, {1} and so on in order;
    ''' with no values, as in GetAllUserforLinQ, the array is empty.
    ''' </summary>
    Private Function GetList(pcQuery As String, ParamArray poValues() As Object) As List(Of BPM00100StreamDTO)
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loRtn As List(Of BPM00100StreamDTO) = Nothing

        Try
            loRtn = loDb.SqlExecObjectQuery(Of BPM00100StreamDTO)(pcQuery, loDb.GetConnection(), True, poValues)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    Public Sub activityApprovalLog(poParam As BPM00101DTO)
        Dim loEx As New R_Exception

        Try
            With poParam
                ' The nine values bind by position to @p0..@p8 in the procedure's order;
                ' CAPPROVAL_DATE is passed as text, and any Nothing goes in as NULL.
                ExecNonQuery("EXEC RSP_CREATE_ACTIVITY_APPROVAL_LOG @p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8",
                             .CCOMPANY_ID, .CAPPROVAL_CODE, .CREFERENCE_NO, .CREFERENCE_INFO, .CAPPROVAL_DATE, .CAPPROVAL_USER_ID,
                             .CACTIVITY_USER_ID, .CREASON_CODE, .CAPPROVAL_NOTE)
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub
End Class
