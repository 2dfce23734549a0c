Imports R_Common
Imports R_BackEnd

''' <summary>
''' A user's assignment to a company; add fails on an assignment that exists (the table's key).
''' </summary>
Public Class UserCompanyCls
    Inherits R_BusinessObject(Of UserCompanyDTO)

    ''' <summary>
    ''' The company and user names come from LEFT JOINs and may be NULL. The result is Nothing when
    ''' the user has no assignment to that company.
    ''' </summary>
    Protected Overrides Function R_Display(poEntity As UserCompanyDTO) As UserCompanyDTO
        Return R_Utility.R_ConvertTo(Of UserCompanyDTO)(_Query("SELECT A.CCOMPANY_ID, C.CCOMPANY_NAME, A.CUSER_ID, U.CUSER_NAME, A.IUSER_LEVEL, A.LTIME_LIMITATION, A.DSTART_DATE, " &
            "A.DEND_DATE, A.LENABLE_BROADCAST, A.CCREATE_BY, A.DCREATE_DATE, A.CUPDATE_BY, A.DUPDATE_DATE FROM SAM_USER_COMPANY A (NOLOCK) " &
            "LEFT JOIN SAM_COMPANIES C (NOLOCK) ON C.CCOMPANY_ID = A.CCOMPANY_ID LEFT JOIN SAM_USER U (NOLOCK) ON U.CUSER_ID = A.CUSER_ID " &
            "WHERE A.CCOMPANY_ID = @CCOMPANY_ID AND A.CUSER_ID = @CUSER_ID", "@CCOMPANY_ID", poEntity.CCOMPANY_ID, "@CUSER_ID", poEntity.CUSER_ID)).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Only add and edit write; any other mode does nothing.
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As UserCompanyDTO, poCRUDMode As eCRUDMode)
        With poNewEntity
            ' Start and end dates are kept only when LTIME_LIMITATION is set; otherwise they go in
            ' as NULL, so an edit that turns the limit off clears them. CSTART_DATE and CEND_DATE
            ' are not used here. @DNOW comes from DDATE through _Date.
            Dim loPar As Object() = {"@CCOMPANY_ID", .CCOMPANY_ID, "@CUSER_ID", .CUSER_ID, "@IUSER_LEVEL", .IUSER_LEVEL, "@LTIME_LIMITATION", .LTIME_LIMITATION,
                                     "@DSTART_DATE", If(.LTIME_LIMITATION, .DSTART_DATE, Nothing), "@DEND_DATE", If(.LTIME_LIMITATION, .DEND_DATE, Nothing),
                                     "@LENABLE_BROADCAST", .LENABLE_BROADCAST, "@CBY", .CUSER_LOGIN, "@DNOW", _Date(.DDATE)}
            If poCRUDMode = eCRUDMode.AddMode Then
                ' The creator and the updater are both CUSER_LOGIN at the same time.
                _Execute("INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, IUSER_LEVEL, LTIME_LIMITATION, DSTART_DATE, DEND_DATE, LENABLE_BROADCAST, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) " &
                         "VALUES (@CCOMPANY_ID, @CUSER_ID, @IUSER_LEVEL, @LTIME_LIMITATION, @DSTART_DATE, @DEND_DATE, @LENABLE_BROADCAST, @CBY, @DNOW, @CBY, @DNOW)", loPar)
            ElseIf poCRUDMode = eCRUDMode.EditMode Then
                ' The company and user are the key and cannot change here; the create columns are
                ' left as they were.
                _Execute("UPDATE SAM_USER_COMPANY SET IUSER_LEVEL = @IUSER_LEVEL, LTIME_LIMITATION = @LTIME_LIMITATION, DSTART_DATE = @DSTART_DATE, DEND_DATE = @DEND_DATE, " &
                         "LENABLE_BROADCAST = @LENABLE_BROADCAST, CUPDATE_BY = @CBY, DUPDATE_DATE = @DNOW WHERE CCOMPANY_ID = @CCOMPANY_ID AND CUSER_ID = @CUSER_ID", loPar)
            End If
        End With
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As UserCompanyDTO)
        _Execute("DELETE FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = @CCOMPANY_ID AND CUSER_ID = @CUSER_ID", "@CCOMPANY_ID", poEntity.CCOMPANY_ID, "@CUSER_ID", poEntity.CUSER_ID)
    End Sub

    ''' <summary>
    ''' Shared with UserMenuCls. A blank string takes the server's current time. Any other string
    ''' must match exactly, so a value without seconds or with a T between date and time throws
    ''' FormatException.
    ''' </summary>
    Friend Shared Function _Date(pcDate As String) As Date
        If String.IsNullOrWhiteSpace(pcDate) Then Return Date.Now
        Return Date.ParseExact(pcDate, "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function
End Class

''' <summary>
''' A user's menu in a company: saving sets it (or copies the user's menu of CCOMPANY_ID_FROM when
''' CMENU_ID is empty), deleting clears it.
''' </summary>
Public Class UserMenuCls
    Inherits R_BusinessObject(Of UserMenuDTO)

    Protected Overrides Function R_Display(poEntity As UserMenuDTO) As UserMenuDTO
        ' The row is returned only when a menu is set, so an assignment without a menu gives
        ' Nothing.
        Return R_Utility.R_ConvertTo(Of UserMenuDTO)(_Query("SELECT A.CCOMPANY_ID, A.CUSER_ID, A.CMENU_ID, M.CMENU_NAME, A.CUPDATE_BY, A.DUPDATE_DATE FROM SAM_USER_COMPANY A (NOLOCK) " &
            "LEFT JOIN SAM_MENU M (NOLOCK) ON M.CCOMPANY_ID = A.CCOMPANY_ID AND M.CMENU_ID = A.CMENU_ID " &
            "WHERE A.CCOMPANY_ID = @CCOMPANY_ID AND A.CUSER_ID = @CUSER_ID AND A.CMENU_ID IS NOT NULL", "@CCOMPANY_ID", poEntity.CCOMPANY_ID, "@CUSER_ID", poEntity.CUSER_ID)).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Add and edit both run the same UPDATE, so nothing is written when the user has no assignment
    ''' to CCOMPANY_ID.
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As UserMenuDTO, poCRUDMode As eCRUDMode)
        With poNewEntity
            Dim lcMenu As String = .CMENU_ID
            ' The copy happens only when no menu was given and a source company was named.
            If String.IsNullOrEmpty(lcMenu) AndAlso Not String.IsNullOrEmpty(.CCOMPANY_ID_FROM) Then
                Dim loFrom As DataTable = _Query("SELECT CMENU_ID FROM SAM_USER_COMPANY (NOLOCK) WHERE CCOMPANY_ID = @CCOMPANY_ID AND CUSER_ID = @CUSER_ID",
                                                 "@CCOMPANY_ID", .CCOMPANY_ID_FROM, "@CUSER_ID", .CUSER_ID)
                ' When the source assignment is missing or has no menu, lcMenu stays empty.
                If loFrom.Rows.Count > 0 AndAlso Not IsDBNull(loFrom.Rows(0)(0)) Then lcMenu = CStr(loFrom.Rows(0)(0))
            End If
            ' Empty becomes Nothing and so NULL; saving an empty menu with no source, or with a
            ' source that has none, clears the menu.
            If String.IsNullOrEmpty(lcMenu) Then lcMenu = Nothing
            ' The updater comes from CUPDATE_BY, not from a separate login field.
            _Execute("UPDATE SAM_USER_COMPANY SET CMENU_ID = @CMENU_ID, CUPDATE_BY = @CBY, DUPDATE_DATE = @DNOW WHERE CCOMPANY_ID = @CCOMPANY_ID AND CUSER_ID = @CUSER_ID",
                     "@CMENU_ID", lcMenu, "@CBY", .CUPDATE_BY, "@DNOW", UserCompanyCls._Date(.DDATE), "@CCOMPANY_ID", .CCOMPANY_ID, "@CUSER_ID", .CUSER_ID)
        End With
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As UserMenuDTO)
        ' Deleting keeps the assignment row and only clears its menu; the update stamps are not
        ' touched.
        _Execute("UPDATE SAM_USER_COMPANY SET CMENU_ID = NULL WHERE CCOMPANY_ID = @CCOMPANY_ID AND CUSER_ID = @CUSER_ID", "@CCOMPANY_ID", poEntity.CCOMPANY_ID, "@CUSER_ID", poEntity.CUSER_ID)
    End Sub
End Class
