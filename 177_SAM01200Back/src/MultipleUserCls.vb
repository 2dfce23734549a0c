Imports R_Common
Imports SAM01200Common

''' <summary>
''' MultipleUser's batch: each row creates the user, or overwrites an existing one's name, position,
''' e-mail and culture, and assigns the user to the batch's company. A new user, and a user whose
''' password e-mail was queued (CEMAIL_ID), gets a new password. A row without ID, name or e-mail is
''' refused.
''' </summary>
Public Class MultipleUserCls
    Implements R_IBatchProcess

    ''' <summary>
    ''' Row failures are written to the error table and the loop goes on to the next row. Only
    ''' failures outside a row, such as the list not deserializing or the final status write, reach
    ''' loEx and are thrown at the end.
    ''' </summary>
    Public Sub R_BatchProcess(poBatchProcessPar As R_BatchProcessPar) Implements R_IBatchProcess.R_BatchProcess
        Dim loEx As New R_Exception
        Dim loKey As R_UploadAndProcessKey = poBatchProcessPar.Key
        ' lnRow is the 1-based row number used for error rows. The step written before each row is
        ' lnRow - 1, the count of rows already done.
        Dim lnRow As Integer = 0

        Try
            ' BigObject must deserialize to a List(Of BatchUserDTO); anything else fails the
            ' CType, which goes to the outer Catch.
            For Each loRow As BatchUserDTO In CType(R_Utility.Deserialize(poBatchProcessPar.BigObject), List(Of BatchUserDTO))
                lnRow += 1
                _Status(loKey, lnRow - 1, "Save " & loRow.CUSER_ID, 0)
                Try
                    ' Whitespace-only values count as missing. Position and culture may be empty.
                    If String.IsNullOrWhiteSpace(loRow.CUSER_ID) OrElse String.IsNullOrWhiteSpace(loRow.CUSER_NAME) OrElse String.IsNullOrWhiteSpace(loRow.CEMAIL_ADDRESS) Then
                        Throw New Exception("User ID, name and e-mail are required")
                    End If
                    ' Only the ID is trimmed; the name and e-mail are stored as given.
                    Dim lcUserId As String = loRow.CUSER_ID.Trim()
                    ' One array serves every statement of the row. Date.Now is read once, so the
                    ' create and update stamps of a new user are equal.
                    Dim loPar As Object() = {"@CUSER_ID", lcUserId, "@CUSER_NAME", loRow.CUSER_NAME, "@CPOSITION", loRow.CPOSITION, "@CEMAIL_ADDRESS", loRow.CEMAIL_ADDRESS,
                                             "@CCULTURE_ID", loRow.CCULTURE_ID, "@CBY", loKey.USER_ID, "@DNOW", Date.Now, "@CCOMPANY_ID", loKey.COMPANY_ID}
                    ' Whether the user is new is decided before the write, and it later decides
                    ' whether a password is generated.
                    Dim llNew As Boolean = _Query("SELECT CUSER_ID FROM SAM_USER (NOLOCK) WHERE CUSER_ID = @CUSER_ID", loPar).Rows.Count = 0

                    If llNew Then
                        _Execute("INSERT INTO SAM_USER (CUSER_ID, CUSER_NAME, CPOSITION, CEMAIL_ADDRESS, CCULTURE_ID, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) " &
                                 "VALUES (@CUSER_ID, @CUSER_NAME, @CPOSITION, @CEMAIL_ADDRESS, @CCULTURE_ID, @CBY, @DNOW, @CBY, @DNOW)", loPar)
                    Else
                        _Execute("UPDATE SAM_USER SET CUSER_NAME = @CUSER_NAME, CPOSITION = @CPOSITION, CEMAIL_ADDRESS = @CEMAIL_ADDRESS, CCULTURE_ID = @CCULTURE_ID, " &
                                 "CUPDATE_BY = @CBY, DUPDATE_DATE = @DNOW WHERE CUSER_ID = @CUSER_ID", loPar)
                    End If
                    ' The assignment is added only when missing, so a user already in the company
                    ' is not inserted twice.
                    If _Query("SELECT CUSER_ID FROM SAM_USER_COMPANY (NOLOCK) WHERE CCOMPANY_ID = @CCOMPANY_ID AND CUSER_ID = @CUSER_ID", loPar).Rows.Count = 0 Then
                        _Execute("INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID) VALUES (@CCOMPANY_ID, @CUSER_ID)", loPar)
                    End If
                    ' An existing user with no queued e-mail keeps his password.
                    If llNew OrElse Not String.IsNullOrEmpty(loRow.CEMAIL_ID) Then _NewPassword(lcUserId, loRow.CEMAIL_ID)
                Catch ex As Exception
                    _RowError(loKey, lnRow, ex.Message)
                End Try
            Next
            ' With three rows the steps written are 0, 1 and 2, then 3 with finish flag 1.
            _Status(loKey, lnRow, "Save Complete", 1)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub
End Class
