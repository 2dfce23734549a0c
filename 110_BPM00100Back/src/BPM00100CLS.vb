Imports R_BackEnd
Imports R_Common
Imports BPM00100Common

''' <summary>
''' Business object of the property master (BPM_PROPERTY): the list by status, the profile, its
''' activation through the approval flow and the language combo. Status '00' is new, '08' active,
''' '09' inactive. Add, edit and delete run RSP_BP_MAINTAIN_PROPERTY, which keeps the rules.
''' </summary>
Public Class BPM00100CLS
    Inherits R_BusinessObject(Of BPM00100DTO)

    ''' <summary>
    ''' Reads the profile by CPROPERTY_ID alone, so the company in poEntity plays no part;
    ''' FirstOrDefault gives Nothing when no row matches.
    ''' </summary>
    Protected Overrides Function R_Display(poEntity As BPM00100DTO) As BPM00100DTO
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loRtn As BPM00100DTO = Nothing

        Try
            ' The country name is looked up in GSB_GEOGRAPHY by the country code, and
            ' CPROPERTY_STATUS_NAME is derived here: '08' gives Active, '09' gives Inactive, and
            ' any other status, NULL included, falls to the ELSE branch and gives New; {0} takes
            ' CPROPERTY_ID as a parameter.
            loRtn = loDb.SqlExecObjectQuery(Of BPM00100DTO)("SELECT CCOMPANY_ID, CPROPERTY_ID, CPROPERTY_NAME, CADDRESS, CCITY, CSTATE_ID, CCOUNTRY_ID, CZIP_CODE, " &
                "(SELECT CNAME FROM GSB_GEOGRAPHY WHERE CCODE = BPM_PROPERTY.CCOUNTRY_ID) AS CCOUNTRY_NAME, " &
                "CPHONE_NO, CCO_EMAIL, CCOMPANY_URL, CCONTACT_NAME, CCONTACT_NO, CCONTACT_EMAIL, CCONTACT_POSITION, CPROPERTY_STATUS, " &
                "CASE CPROPERTY_STATUS WHEN '08' THEN 'Active' WHEN '09' THEN 'Inactive' ELSE 'New' END AS CPROPERTY_STATUS_NAME, " &
                "LLINK_TO_BIMASAKTI_CORE, CINTERNAL_CO_ID, CINTERNAL_CO_ID_URL, CPROPERTY_LANGUAGE_ID, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE " &
                "FROM BPM_PROPERTY WHERE CPROPERTY_ID = {0}", loDb.GetConnection(), True, poEntity.CPROPERTY_ID).FirstOrDefault()
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Any error caught above is rethrown here inside an R_Exception, so a caller never
        ' receives the Nothing left in loRtn after a failure.
        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    Protected Overrides Sub R_Saving(poNewEntity As BPM00100DTO, poCRUDMode As eCRUDMode)
        ' Any mode other than AddMode, edit included, reaches the procedure as "EDIT".
        Maintain(poNewEntity, If(poCRUDMode = eCRUDMode.AddMode, "ADD", "EDIT"))
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As BPM00100DTO)
        Maintain(poEntity, "DELETE")
    End Sub

    Private Sub Maintain(poEntity As BPM00100DTO, pcAction As String)
        Dim loEx As New R_Exception

        Try
            With poEntity
                ' The 22 values bind by position to @p0..@p21, so their order must match the
                ' procedure's parameters. An empty company falls back to the session company in
                ' R_BackGlobalVar, and the Boolean link flag goes as 1 or 0. ExecNonQuery sends
                ' any Nothing as NULL.
                ExecNonQuery("EXEC RSP_BP_MAINTAIN_PROPERTY @p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20, @p21",
                              If(String.IsNullOrEmpty(.CCOMPANY_ID), R_BackGlobalVar.COMPANY_ID, .CCOMPANY_ID), .CPROPERTY_ID, .CPROPERTY_NAME, .CADDRESS, .CCITY, .CSTATE_ID, .CCOUNTRY_ID, .CZIP_CODE, .CPHONE_NO, .CCO_EMAIL,
                              .CCOMPANY_URL, .CCONTACT_NAME, .CCONTACT_NO, .CCONTACT_EMAIL, .CCONTACT_POSITION, If(.LLINK_TO_BIMASAKTI_CORE, 1, 0),
                              .CINTERNAL_CO_ID, .CINTERNAL_CO_ID_URL, .CPROPERTY_LANGUAGE_ID, .CPROPERTY_FLAG, .CUSER_ID, pcAction)
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Properties of the company whose status is checked in the filters (new, active, inactive).
    ''' </summary>
    Public Function GET_PROPERTY_LIST(poParam As BPM00100DTO) As List(Of BPM00100StreamDTO)
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loRtn As List(Of BPM00100StreamDTO) = Nothing

        Try
            ' A status passes only when its flag is 1. Example: LACTIVE True, LINACTIVE False and
            ' LNEW True give {1}=1, {2}=0 and {3}=1, so '08' rows and rows whose status is neither
            ' '08' nor '09' are listed, but '09' rows are not. With all flags False nothing is
            ' listed. A NULL status fails NOT IN and is never listed.
            loRtn = loDb.SqlExecObjectQuery(Of BPM00100StreamDTO)("SELECT CPROPERTY_ID, CPROPERTY_NAME FROM BPM_PROPERTY WHERE CCOMPANY_ID = {0} " &
                "AND ((CPROPERTY_STATUS = '08' AND {1} = 1) OR (CPROPERTY_STATUS = '09' AND {2} = 1) OR (CPROPERTY_STATUS NOT IN ('08', '09') AND {3} = 1)) " &
                "ORDER BY CPROPERTY_ID", loDb.GetConnection(), True, poParam.CCOMPANY_ID, If(poParam.LACTIVE, 1, 0), If(poParam.LINACTIVE, 1, 0), If(poParam.LNEW, 1, 0))
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    Public Function GetCmbLanguage(poParam As BPM00100DTO) As List(Of BPM00100StreamDTO)
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loRtn As List(Of BPM00100StreamDTO) = Nothing

        Try
            ' The language codes come back as CCODE and CNAME for the combo; CLANG_ID is passed as
            ' the function's second argument.
            loRtn = loDb.SqlExecObjectQuery(Of BPM00100StreamDTO)("SELECT CCODE, CNAME FROM RFT_GET_GSB_CODE_INFO('_GS_LANGUAGE', {0}, 1, 0)",
                                                                 loDb.GetConnection(), True, poParam.CLANG_ID)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Approval rules of the activity pcAction: one row with approver "All" when it needs no approval.
    ''' </summary>
    Public Function Check_RSP_ACTIVITY_VALIDITY(pcCompanyId As String, pcAction As String) As List(Of BPM00100StreamDTO)
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loRtn As List(Of BPM00100StreamDTO) = Nothing

        Try
            ' The procedure's rows fill the BPM00100StreamDTO columns whose names match; any
            ' column they lack stays at its default.
            loRtn = loDb.SqlExecObjectQuery(Of BPM00100StreamDTO)("EXEC RSP_ACTIVITY_VALIDITY {0}, {1}", loDb.GetConnection(), True, pcCompanyId, pcAction)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Sets the status: "ACTIVE" makes the property active ('08'), "INACTIVE" inactive ('09').
    ''' </summary>
    Public Sub ActiveInactive(poParam As BPM00100DTO, pcAction As String)
        Dim loEx As New R_Exception

        Try
            ' Any pcAction other than exactly "ACTIVE" sets '09'. The row is chosen by
            ' CPROPERTY_ID only, CUPDATE_BY takes CUSER_ID, and the update time comes from the
            ' database server's GETDATE().
            ExecNonQuery("UPDATE BPM_PROPERTY SET CPROPERTY_STATUS = @p0, CUPDATE_BY = @p1, DUPDATE_DATE = GETDATE() WHERE CPROPERTY_ID = @p2",
                         If(pcAction = "ACTIVE", "08", "09"), poParam.CUSER_ID, poParam.CPROPERTY_ID)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub
End Class
