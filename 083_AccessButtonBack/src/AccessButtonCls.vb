Imports System.Data.Common
Imports R_Common
Imports R_BackEnd

''' <summary>
''' Reads the programs of the menu the user is given in the company (SAM_USER_COMPANY.CMENU_ID),
''' with each program's button access from SAM_MENU_PROGRAM.
''' </summary>
Public Class AccessButtonCls
    ''' <summary>
    ''' Returns an empty list when the user has no menu in the company. Any database error is
    ''' collected and thrown once, after the query.
    ''' </summary>
    Public Function getProgramList(pcCompanyId As String, pcUserId As String) As List(Of ProgramDTO)
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loCmd As DbCommand
        Dim loPar As DbParameter
        Dim loRtn As New List(Of ProgramDTO)

        Try
            loCmd = loDb.GetCommand()
            ' SAM_USER_COMPANY supplies the user's menu in the company. SAM_MENU_PROGRAM supplies
            ' that menu's programs and button access. SAM_PROGRAM supplies each program's name.
            loCmd.CommandText = "SELECT B.CMENU_ID, B.CPROGRAM_ID, C.CPROGRAM_NAME, B.CBUTTON_ACCESS " &
                "FROM SAM_USER_COMPANY A INNER JOIN SAM_MENU_PROGRAM B ON B.CCOMPANY_ID = A.CCOMPANY_ID AND B.CMENU_ID = A.CMENU_ID " &
                "INNER JOIN SAM_PROGRAM C ON C.CPROGRAM_ID = B.CPROGRAM_ID " &
                "WHERE A.CCOMPANY_ID = @CCOMPANY_ID AND A.CUSER_ID = @CUSER_ID ORDER BY B.CPROGRAM_ID"
            For Each loValue In {New With {.Name = "@CCOMPANY_ID", .Value = pcCompanyId}, New With {.Name = "@CUSER_ID", .Value = pcUserId}}
                loPar = loDb.GetParameter()
                loPar.ParameterName = loValue.Name
                ' A Nothing id is sent as an empty string, so each parameter always carries a
                ' value.
                loPar.Value = If(loValue.Value, "")
                loCmd.Parameters.Add(loPar)
            Next

            For Each loRow As DataRow In loDb.SqlExecQuery(loDb.GetConnection(), loCmd, True).Rows
                ' Fields are trimmed of padding. A NULL button access becomes an empty string
                ' rather than failing CStr.
                loRtn.Add(New ProgramDTO With {.CMENU_ID = CStr(loRow("CMENU_ID")).Trim, .CPROGRAM_ID = CStr(loRow("CPROGRAM_ID")).Trim,
                                               .CPROGRAM_NAME = CStr(loRow("CPROGRAM_NAME")).Trim, .CBUTTON_ACCESS = If(IsDBNull(loRow("CBUTTON_ACCESS")), "", CStr(loRow("CBUTTON_ACCESS")).Trim)})
            Next
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Throws only if something was collected. Otherwise it falls through to the list.
        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function
End Class
