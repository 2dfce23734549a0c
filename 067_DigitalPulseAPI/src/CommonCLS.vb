' Runs the database side of the e-form and working-permit API. Each database method turns its
' parameter object into one T-SQL command, mostly an EXECUTE of a single stored procedure, passing
' values through SqlText. It runs the command on a new R_Db and either maps the rows into a DTO
' list or executes with no result. The methods share no state, so they can be called in any order;
' each collects caught exceptions in an R_Exception and calls ThrowExceptionIfErrors after the
' Try. GetEformAdmin and AdminLogin also take their own connection to wrap the query with the
' R_ExternalException init/get pair.
Imports R_Common
Imports R_BackEnd
Imports System.Data.Common
Imports RSP_BP_GET_EFORM_ADMINResources

Public Class CommonCLS
    ''' <summary>
    ''' Turns a value into text for placing between single quotes in a query: Nothing becomes an
    ''' empty string and each ' is doubled, so O'Brien becomes O''Brien and the literal closes where
    ''' the format string expects. Values that are not strings are rendered with ToString first.
    ''' </summary>
    Private Shared Function SqlText(poValue As Object) As String
        If poValue Is Nothing Then
            Return ""
        End If
        Return poValue.ToString().Replace("'", "''")
    End Function

    Public Function GetTermAndCondition(poPar As GetTermAndConditionPar) As List(Of RSP_BP_GET_TERM_CONDITION_DTO)
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Dim loResult As List(Of RSP_BP_GET_TERM_CONDITION_DTO)
        Try
            Dim loDb As New R_Db
            lcQuery = String.Format("EXECUTE RSP_BP_GET_TERM_CONDITION 
   '{0}'
  ,'{1}'", SqlText(poPar.CPROPERTY_ID), SqlText(poPar.CTRANSACTION_CODE))

            ' Rows are mapped into RSP_BP_GET_TERM_CONDITION_DTO; if the call throws, loResult is
            ' never assigned and the exception goes to loEx, which is checked by
            ' ThrowExceptionIfErrors before the Return.
            loResult = loDb.SqlExecObjectQuery(Of RSP_BP_GET_TERM_CONDITION_DTO)(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    Public Sub MaintainWorkingPermit(poPar As MaintainWorkingPermitPar)
        Dim loEx As New R_Exception
        Dim lcQuery As String

        Try
            Dim loDb As New R_Db
            ' The whole command is one batch, and a table variable exists only inside the batch
            ' that declares it. So the INSERTs and the EXECUTE below must be appended to this same
            ' string and sent in the single SqlExecNonQuery call.
            lcQuery = "DECLARE @CWORKING_LIST AS RDT_WORKING_LIST" & vbCrLf

            ' With a null or empty OWORKING_LIST no INSERT is added, and the procedure receives an
            ' empty @CWORKING_LIST.
            If poPar.OWORKING_LIST IsNot Nothing AndAlso poPar.OWORKING_LIST.Count > 0 Then
                For Each loWork In poPar.OWORKING_LIST
                    ' Each item row repeats the header key from poPar (property, transaction code,
                    ' reference date, reference number) beside the item's own fields; ISEQ_NO and
                    ' IQTY go in unquoted as numbers, e.g. ISEQ_NO 2 and IQTY 5 give VALUES (...,
                    ' 2, '...', 5, ...).
                    lcQuery &= String.Format("INSERT INTO @CWORKING_LIST (CPROPERTY_ID, CTRANSACTION_CODE	
, CREFERENCE_DATE, CREFERENCE_NO, ISEQ_NO, CWORK_ITEM_LIST, IQTY, CDESCRIPTION)
VALUES ('{0}', '{1}', '{2}', '{3}', 
{4}, '{5}', {6}, '{7}' )",
    SqlText(poPar.CPROPERTY_ID), SqlText(poPar.CTRANSACTION_CODE), SqlText(poPar.CREFERENCE_DATE), SqlText(poPar.CREFERENCE_NO),
    loWork.ISEQ_NO, SqlText(loWork.CWORK_ITEM_LIST), loWork.IQTY, SqlText(loWork.CDESCRIPTION)
    ) & vbCrLf
                Next
            End If

            ' The table variable is passed by position as the 21st argument, between CACTION
            ' ({19}) and COVT_DESC ({20}); placeholders {0} to {20} must stay in the order of the
            ' procedure's parameter list.
            lcQuery &= String.Format("EXECUTE RSP_BP_MAINTAIN_WORKKING_PERMIT 
   '{0}'
  ,'{1}'
  ,'{2}'
  ,'{3}'
  ,'{4}'
  ,'{5}'
  ,'{6}'
  ,'{7}'
  ,'{8}'
  ,'{9}'
  ,'{10}'
  ,'{11}'
  ,'{12}'
  ,'{13}'
  ,'{14}'
  ,'{15}'
  ,'{16}'
  ,'{17}'
  ,'{18}'
  ,'{19}'
  ,@CWORKING_LIST
  ,'{20}'", SqlText(poPar.CPROPERTY_ID), SqlText(poPar.CTRANSACTION_CODE), SqlText(poPar.CREFERENCE_DATE), SqlText(poPar.CREFERENCE_NO), SqlText(poPar.CUNIT_TYPE),
    SqlText(poPar.CTENANT_ID), SqlText(poPar.CPIC_NAME), SqlText(poPar.CPHONE_NO), SqlText(poPar.CWORK_SCH_DATE_FROM), SqlText(poPar.CWORK_SCH_DATE_TO),
    SqlText(poPar.CWORK_SCH_TIME_FROM), SqlText(poPar.CWORK_SCH_TIME_TO), SqlText(poPar.CVENDOR_NAME), SqlText(poPar.CVENDOR_PIC), SqlText(poPar.CVENDOR_PHONE_NO),
    SqlText(poPar.CTERMCONDITION), SqlText(poPar.CTRANSACTION_STATUS), SqlText(poPar.COVT_FOR), SqlText(poPar.COVT_ZONE), SqlText(poPar.CACTION), SqlText(poPar.COVT_DESC))

            Call loDb.SqlExecNonQuery(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Public Function GetEformList(poPar As GetEformListPar) As List(Of RSP_BP_GET_EFORM_LIST_DTO)
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Dim loResult As List(Of RSP_BP_GET_EFORM_LIST_DTO)
        Try
            Dim loDb As New R_Db
            ' IPAGE_NO and IROW_PER_PAGE are inserted without quotes, so they reach the procedure
            ' as numeric literals; page 2 with 10 rows per page ends the command with ,2 and ,10.
            lcQuery = String.Format("EXECUTE RSP_BP_GET_EFORM_LIST 
   '{0}'
  ,'{1}'
  ,'{2}'
  ,'{3}'
  ,{4}
  ,{5}", SqlText(poPar.CPROPERTY_ID), SqlText(poPar.CTENANT_ID), SqlText(poPar.CWORKING_STATUS), SqlText(poPar.CPROGRAM_ID), poPar.IPAGE_NO, poPar.IROW_PER_PAGE)

            loResult = loDb.SqlExecObjectQuery(Of RSP_BP_GET_EFORM_LIST_DTO)(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    Public Function GetEformDetail(poPar As GetEformDetailPar) As List(Of RSP_BP_GET_EFORM_DETAIL_DTO)
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Dim loResult As List(Of RSP_BP_GET_EFORM_DETAIL_DTO)
        Try
            Dim loDb As New R_Db
            ' The same four-part key, property, transaction code, reference date and reference
            ' number, is also sent by MaintainWorkingPermit, ChangesEformWorkingStatus and
            ' GetEformApprover.
            lcQuery = String.Format("EXECUTE RSP_BP_GET_EFORM_DETAIL 
   '{0}'
  ,'{1}'
  ,'{2}'
  ,'{3}'", SqlText(poPar.CPROPERTY_ID), SqlText(poPar.CTRANSACTION_CODE), SqlText(poPar.CREFERENCE_DATE), SqlText(poPar.CREFERENCE_NO))

            loResult = loDb.SqlExecObjectQuery(Of RSP_BP_GET_EFORM_DETAIL_DTO)(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    ''' <summary>
    ''' Sends the four-part e-form key plus the new CWORKING_STATUS and CUSER_ID as six quoted
    ''' arguments; there is no result, and failures go through loEx.
    ''' </summary>
    Private Sub ChangesEformWorkingStatus(poPar As ChangesEformWorkingStatusPar)
        Dim loEx As New R_Exception
        Dim lcQuery As String

        Try
            Dim loDb As New R_Db
            lcQuery = String.Format("EXECUTE RSP_BP_CHANGES_EFORM_WORKING_STATUS 
   '{0}'
  ,'{1}'
  ,'{2}'
  ,'{3}'
  ,'{4}'
  ,'{5}'", SqlText(poPar.CPROPERTY_ID), SqlText(poPar.CTRANSACTION_CODE), SqlText(poPar.CREFERENCE_DATE), SqlText(poPar.CREFERENCE_NO),
    SqlText(poPar.CWORKING_STATUS), SqlText(poPar.CUSER_ID))

            Call loDb.SqlExecNonQuery(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Public Function GetEformAdmin(poPar As GetEformAdminPar) As List(Of RSP_BP_GET_EFORM_ADMIN_DTO)
        Dim loEx As R_Exception
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        Dim loResult As List(Of RSP_BP_GET_EFORM_ADMIN_DTO)
        Dim loResources As New Resources_Dummy_Class()

        loEx = New R_Exception
        loDb = New R_Db()

        Try
            ' One explicit connection is used for R_SP_Init_Exception, the query and
            ' R_SP_Get_Exception, and passing loConn to SqlExecObjectQuery keeps the query on that
            ' same connection.
            loConn = loDb.GetConnection()
            Call R_ExternalException.R_SP_Init_Exception(loConn)

            lcQuery = String.Format("EXECUTE RSP_BP_GET_EFORM_ADMIN 
   '{0}'
  ,'{1}'
  ,'{2}'
  ,'{3}'", SqlText(poPar.CPROPERTY_ID), SqlText(poPar.CUSER_LOGIN_ID), SqlText(poPar.CLANGUAGE_ID), SqlText(poPar.CFORM_QR_CODE))

            ' The inner Try stops a query failure from skipping the R_SP_Get_Exception call below,
            ' so both the thrown exception and whatever that call reports end up in loEx.
            Try
                loResult = loDb.SqlExecObjectQuery(Of RSP_BP_GET_EFORM_ADMIN_DTO)(lcQuery, loConn, False)
            Catch ex As Exception
                loEx.Add(ex)
            End Try

            loEx.Add(R_ExternalException.R_SP_Get_Exception(loConn))
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    Public Sub SubmitCompletedEform(poPar As SubmitCompletedEformPar)
        Dim loEx As New R_Exception
        Dim lcQuery As String

        Try
            Dim loDb As New R_Db
            ' ISEQ_NO at {6} and IQTY at {8} are unquoted numbers while the other eight values are
            ' quoted text, so reordering the arguments would move values between quoted and
            ' unquoted slots.
            lcQuery = String.Format("EXECUTE RSP_BP_SUBMIT_COMPLETED_EFORM 
   '{0}'
  ,'{1}'
  ,'{2}'
  ,'{3}'
  ,'{4}'
  ,'{5}'
  ,{6}
  ,'{7}'
  ,{8}
  ,'{9}'", SqlText(poPar.CPROPERTY_ID), SqlText(poPar.CUSER_LOGIN_ID), SqlText(poPar.CLANGUAGE_ID), SqlText(poPar.CTRANSACTION_CODE), SqlText(poPar.CREFERENCE_DATE), SqlText(poPar.CREFERENCE_NO),
    poPar.ISEQ_NO, SqlText(poPar.CWORK_ITEM_LIST), poPar.IQTY, SqlText(poPar.CUSER_APPR_NOTES))

            Call loDb.SqlExecNonQuery(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Public Sub ApproveEformProcess(poPar As ApproveEformProcessPar)
        Dim loEx As New R_Exception
        Dim lcQuery As String

        Try
            Dim loDb As New R_Db
            ' After the key, CTRANSACTION_STATUS, CREJECT_REASON and CUSER_APPR_NOTES are sent;
            ' all nine values are quoted text.
            lcQuery = String.Format("EXECUTE RSP_BP_APPROVE_EFORM_PROCESS 
   '{0}'
  ,'{1}'
  ,'{2}'
  ,'{3}'
  ,'{4}'
  ,'{5}'
  ,'{6}'
  ,'{7}'
  ,'{8}'", SqlText(poPar.CPROPERTY_ID), SqlText(poPar.CUSER_LOGIN_ID), SqlText(poPar.CLANGUAGE_ID), SqlText(poPar.CTRANSACTION_CODE), SqlText(poPar.CREFERENCE_DATE), SqlText(poPar.CREFERENCE_NO),
    SqlText(poPar.CTRANSACTION_STATUS), SqlText(poPar.CREJECT_REASON), SqlText(poPar.CUSER_APPR_NOTES))

            Call loDb.SqlExecNonQuery(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Public Function AdminLogin(poParam As AdminLoginPar) As RSP_BP_ADMIN_LOGIN_DTO
        Dim loEx As New R_Exception
        Dim loRes As RSP_BP_ADMIN_LOGIN_DTO
        Dim loDb As New R_Db()
        Dim lcQuery As String
        Dim loConn As DbConnection
        Dim loResult As List(Of RSP_BP_ADMIN_LOGIN_DTO)
        Dim lcPassword As String = ""
        Try
            loConn = loDb.GetConnection()

            With poParam
                Call R_ExternalException.R_SP_Init_Exception(loConn)
                ' The password is hashed with the lowercased admin ID before the query is built,
                ' so the query carries lcPassword rather than CPASSWORD; IDs Admin01 and ADMIN01
                ' both hash with admin01. A Nothing CADMIN_ID makes ToLower throw, which the outer
                ' Catch adds to loEx.
                lcPassword = R_Utility.HashPassword(.CPASSWORD, .CADMIN_ID.ToLower)

                lcQuery = String.Format("exec RSP_BP_ADMIN_LOGIN '{0}','{1}','{2}'", SqlText(.CPROPERTY_ID), SqlText(.CADMIN_ID), SqlText(lcPassword))

                Try
                    loResult = loDb.SqlExecObjectQuery(Of RSP_BP_ADMIN_LOGIN_DTO)(lcQuery, loConn, False)

                    ' Only the first row is used: an empty list gives Nothing from FirstOrDefault,
                    ' and a Nothing list leaves loRes unset, so with no errors collected the
                    ' method returns Nothing when no row comes back.
                    If loResult IsNot Nothing Then
                        loRes = (From x In loResult).FirstOrDefault
                    End If
                Catch ex As Exception
                    loEx.Add(ex)
                End Try

                ' Placed after the inner Try, so the exception state on the connection is read
                ' even when the query itself threw.
                loEx.Add(R_ExternalException.R_SP_Get_Exception(loConn))
            End With
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loRes
    End Function

    Public Sub ChangeAdminPassword(poPar As ChangeAdminPasswordPar)
        Dim loEx As New R_Exception
        Dim lcQuery As String

        Try
            Dim loDb As New R_Db
            ' Arguments go in the order change type, property ID, admin ID, old password, new
            ' password, all as quoted text.
            lcQuery = String.Format("EXECUTE RSP_BP_ADMIN_CHANGE_PWD 
   '{0}'
  ,'{1}'
  ,'{2}'
  ,'{3}'
  ,'{4}'", SqlText(poPar.CCHANGE_TYPE), SqlText(poPar.CPROPERTY_ID), SqlText(poPar.CADMIN_ID), SqlText(poPar.COLD_PASSWORD), SqlText(poPar.CNEW_PASSWORD))

            Call loDb.SqlExecNonQuery(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Public Function GetOvertimeFor() As List(Of GET_OVERTIME_FOR_DTO)
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Dim loResult As List(Of GET_OVERTIME_FOR_DTO)
        Try
            Dim loDb As New R_Db
            ' Takes no input: the code group, the 'EN' language and the two trailing arguments are
            ' fixed in the query text, and only CCODE and CNAME are read into each DTO.
            lcQuery = "SELECT CCODE, CNAME FROM RFT_GET_GSB_CODE_INFO ('_BP_OVERTIME_FOR', 'EN', 1, 1) "

            loResult = loDb.SqlExecObjectQuery(Of GET_OVERTIME_FOR_DTO)(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    Public Function GetUnitType(poPar As GetUnitTypePar) As List(Of RSP_BP_GET_TENANT_UNIT_DTO)
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Dim loResult As List(Of RSP_BP_GET_TENANT_UNIT_DTO)
        Try
            Dim loDb As New R_Db
            ' Rows come from RSP_BP_GET_TENANT_UNIT for one property and tenant, with CLANGUAGE_ID
            ' as the third argument.
            lcQuery = String.Format("EXECUTE RSP_BP_GET_TENANT_UNIT 
                         '{0}'
                        ,'{1}'
                        ,'{2}'", SqlText(poPar.CPROPERTY_ID), SqlText(poPar.CTENANT_ID), SqlText(poPar.CLANGUAGE_ID))

            loResult = loDb.SqlExecObjectQuery(Of RSP_BP_GET_TENANT_UNIT_DTO)(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    Public Function GetInternalURL(poPar As GetInternalURLPar) As List(Of RSP_BP_GET_PROPERTY_INTERNAL_URL_DTO)
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Dim loResult As List(Of RSP_BP_GET_PROPERTY_INTERNAL_URL_DTO)
        Try
            Dim loDb As New R_Db
            lcQuery = String.Format("EXECUTE RSP_BP_GET_PROPERTY_INTERNAL_URL 
                         '{0}'", SqlText(poPar.CPROPERTY_ID))

            loResult = loDb.SqlExecObjectQuery(Of RSP_BP_GET_PROPERTY_INTERNAL_URL_DTO)(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    Public Function GetEformApprover(poPar As GetEformApproverPar) As List(Of RSP_BP_GET_EFORM_APPROVER_DTO)
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Dim loResult As List(Of RSP_BP_GET_EFORM_APPROVER_DTO)
        Try
            Dim loDb As New R_Db
            lcQuery = String.Format("EXECUTE RSP_BP_GET_EFORM_APPROVER 
                         '{0}'
                        ,'{1}'
                        ,'{2}'
                        ,'{3}'", SqlText(poPar.CPROPERTY_ID), SqlText(poPar.CTRANSACTION_CODE), SqlText(poPar.CREFERENCE_DATE), SqlText(poPar.CREFERENCE_NO))

            loResult = loDb.SqlExecObjectQuery(Of RSP_BP_GET_EFORM_APPROVER_DTO)(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    Public Function GetTotalOutstandingForm(poPar As GetTotalOutstandingFormPar) As List(Of RSP_BP_GET_TOTAL_OUTSTANDING_EFORM_DTO)
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Dim loResult As List(Of RSP_BP_GET_TOTAL_OUTSTANDING_EFORM_DTO)
        Try
            Dim loDb As New R_Db
            ' The procedure is queried per property and CUSER_ID, and whatever rows it returns are
            ' mapped into the list unchanged.
            lcQuery = String.Format("EXECUTE RSP_BP_GET_TOTAL_OUTSTANDING_EFORM 
                         '{0}'
                        ,'{1}'", SqlText(poPar.CPROPERTY_ID), SqlText(poPar.CUSER_ID))

            loResult = loDb.SqlExecObjectQuery(Of RSP_BP_GET_TOTAL_OUTSTANDING_EFORM_DTO)(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    Public Sub UpdateUserAddInfo(poPar As UpdateUserAddInfoPar)
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Try
            Dim loDb As New R_Db
            ' Sends the user ID and then the token ID as two quoted arguments; nothing is read
            ' back.
            lcQuery = String.Format("EXECUTE RSP_BP_UPDATE_USER_ADD_INFO  
                         '{0}'
                        ,'{1}'", SqlText(poPar.CUSER_ID), SqlText(poPar.CTOKEN_ID))

            loDb.SqlExecNonQuery(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Public Sub UpdateReadTransaction(poPar As UpdateReadTransactionPar)
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Try
            Dim loDb As New R_Db
            ' LREAD is a Boolean formatted by String.Format, so the procedure receives the text
            ' 'True' or 'False' inside quotes, not 1 or 0.
            lcQuery = String.Format("EXECUTE RSP_BP_UPDATE_READ_TRANSACTION 
                         '{0}'
                        ,'{1}'
                        ,'{2}'
                        ,'{3}'
                        ,'{4}'", SqlText(poPar.CPROPERTY_ID), SqlText(poPar.CTRANSACTION_CODE), SqlText(poPar.CREFERENCE_NO), poPar.LREAD, SqlText(poPar.CUSER_ID))

            loDb.SqlExecNonQuery(lcQuery)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub
End Class

''' <summary>
''' Arguments for UpdateReadTransaction; unlike the other e-form calls it carries no reference date.
''' </summary>
Public Class UpdateReadTransactionPar
    Public Property CPROPERTY_ID As String
    Public Property CTRANSACTION_CODE As String
    Public Property CREFERENCE_NO As String
    Public Property LREAD As Boolean
    Public Property CUSER_ID As String
End Class

''' <summary>
''' Arguments for UpdateUserAddInfo: a user ID and a token ID, sent in that order.
''' </summary>
Public Class UpdateUserAddInfoPar
    Public Property CUSER_ID As String
    Public Property CTOKEN_ID As String
End Class
