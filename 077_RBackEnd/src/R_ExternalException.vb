' Maps error codes to localized messages and reads errors recorded by stored procedures. The EBC
' constants name the codes, and R_GetMessageError and R_GetClassError look up a code's text in
' this type's resources, using the culture stored in R_Context or English when none is set.
' R_SP_Init_Exception creates or empties the session temporary table #__SP_ERR_Table, and
' R_SP_Get_Exception, called later, turns its rows into an R_Exception. Because a # table exists
' only in its own session, both calls must use the same open connection.
Imports R_Common

Public Class R_ExternalException
    Public Const EBC001 As String = "EBC001"
    Public Const EBC002 As String = "EBC002"
    Public Const EBC003 As String = "EBC003"
    Public Const EBC004 As String = "EBC004"
    Public Const EBC005 As String = "EBC005"
    Public Const EBC006 As String = "EBC006"
    Public Const EBC007 As String = "EBC007"
    Public Const EBC008 As String = "EBC008"
    Public Const EBC009 As String = "EBC009"
    Public Const EBC010 As String = "EBC010"
    Public Const EBC011 As String = "EBC011"
    'Global Exception

    Public Const EBCD001 As String = "EBCD001"

#Region "Internal Function"
    ''' <summary>
    ''' Codes are lowercased before lookup, so EBC009 and ebc009 find the same resource entry. A
    ''' missing or empty message becomes N/A, and any failure, including an unknown culture name, is
    ''' returned as the text Exception Error: followed by the message instead of being thrown.
    ''' </summary>
    Friend Shared Function R_GetMessageError(pcClassErrNo As String) As String

        Dim lcMessageError As String
        Dim lcErrorNo As String
        Dim lcCulture As String
        Dim loCulture As Globalization.CultureInfo
        Dim lcSuff As String
        Try

            If R_Context._GetInternalContext("CULTURE") Is Nothing Then

                lcCulture = "en"
                loCulture = New System.Globalization.CultureInfo(lcCulture)
            Else
                loCulture = New System.Globalization.CultureInfo(R_Context._GetInternalContext("CULTURE").ToString)
            End If


            lcSuff = "MeldaFen"

            lcErrorNo = pcClassErrNo.ToLower
            lcMessageError = R_Utility.R_GetMessage(GetType(R_ExternalException), lcErrorNo, loCulture, lcSuff)


            If String.IsNullOrEmpty(lcMessageError) = True Then

                lcMessageError = "N/A"
            End If
        Catch ex As Exception
            lcMessageError = "Exception Error: " & ex.Message
        End Try

        Return lcMessageError.Trim()
    End Function

    ''' <summary>
    ''' Builds an R_Error for a code and, when pcClassErrDtNo is given, adds one R_ErrorDetail for
    ''' that second code, looked up the same way.
    ''' </summary>
    Friend Shared Function R_GetClassError(pcClassErrNo As String,
                                           Optional pcClassErrDtNo As String = "",
                                           Optional pcPrefix As String = "",
                                           Optional pcSufix As String = "") As R_Error
        Dim loError As R_Error
        Dim lcMessageError As String
        Dim lcErrorNo As String
        Dim lcCulture As String
        Dim loCulture As Globalization.CultureInfo
        Dim lcSuff As String

        Try
            If R_Context._GetInternalContext("CULTURE") Is Nothing Then
                lcCulture = "en"
                loCulture = New System.Globalization.CultureInfo(lcCulture)
            Else
                loCulture = New System.Globalization.CultureInfo(R_Context._GetInternalContext("CULTURE").ToString)
            End If

            lcSuff = "MeldaFen"

            lcErrorNo = pcClassErrNo.ToLower
            lcMessageError = R_Utility.R_GetMessage(GetType(R_ExternalException), lcErrorNo, loCulture, lcSuff)

            If String.IsNullOrEmpty(lcMessageError) = True Then
                lcMessageError = "N/A"
            End If

            ' With an empty prefix and suffix this yields a leading and a trailing space, which
            ' the Trim at construction removes, so " text " becomes "text".
            lcMessageError = pcPrefix.Trim() + " " + lcMessageError + " " + pcSufix.Trim()

            loError = New R_Error(lcErrorNo, lcMessageError.Trim())

            If Not String.IsNullOrEmpty(pcClassErrDtNo) Then
                lcErrorNo = pcClassErrDtNo.ToLower
                lcMessageError = R_Utility.R_GetMessage(GetType(R_ExternalException), lcErrorNo, loCulture, lcSuff)

                If String.IsNullOrEmpty(lcMessageError) = True Then
                    lcMessageError = "N/A"
                End If

                loError.ErrorDetails.Add(New R_ErrorDetail(lcErrorNo, lcMessageError.Trim()))
            End If
        Catch ex As Exception
            lcMessageError = "Exception Error: " & ex.Message
            ' On failure the code is kept as given rather than lowercased, and no detail is added.
            loError = New R_Error(pcClassErrNo, "N/A")
        End Try

        Return loError
    End Function


    Public Shared Sub R_SP_Init_Exception(poDbConnection As Data.Common.DbConnection)
        Dim lcQuery As String
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()

        Try
            ' Selecting into the table with where 0=1 copies no rows but fixes the column types:
            ' SP_Name varchar(50), Err_Code varchar(20) and Err_Detail nvarchar(max). If the table
            ' already exists it is emptied, so errors recorded earlier in the session are not
            ' reported again.
            lcQuery = "IF (OBJECT_ID('tempdb..#__SP_ERR_Table') is null) BEGIN "
            lcQuery += "select SP_Name=cast('''' as varchar(50)), Err_Code=cast('''' as varchar(20)), Err_Detail=cast('''' as nvarchar(max)) "
            lcQuery += "into #__SP_ERR_Table where 0=1 "
            lcQuery += "end "
            lcQuery += "ELSE begin "
            lcQuery += "delete #__SP_ERR_Table "
            lcQuery += "end "

            loDb.SqlExecNonQuery(lcQuery, poDbConnection, False)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            loDb = Nothing
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    Public Shared Function R_SP_Get_Exception(poDbConnection As Data.Common.DbConnection) As R_Common.R_Exception

        Dim lcQuery As String
        Dim loEx As New R_Exception
        Dim loResultEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loResult As DataTable
        Dim lcOutput As String
        Dim lcErrorDetail As String
        Dim lcDetails() As String
        Dim lsDetail As Integer

        Try
            lcQuery = "select * from #__SP_ERR_Table "

            loResult = loDb.SqlExecQuery(lcQuery, poDbConnection, False)

            If loResult.Rows.Count > 0 Then
                Dim item As DataRow
                For Each item In loResult.Rows
                    ' The message comes from a resource named after the row's SP_Name plus
                    ' Resources, keyed by Err_Code. Err_Detail is split on | and each piece
                    ' replaces its numbered placeholder, so detail A|B turns Item {0} in {1} into
                    ' Item A in B.
                    lcOutput = R_Utility.R_GetMessage(item(0).ToString.Trim & "Resources", item(1).ToString.Trim,
                                                      Nothing, "")
                    lcErrorDetail = item(2).ToString.Trim

                    If Not lcErrorDetail = "" Then
                        lcDetails = lcErrorDetail.Split("|"c)
                        lsDetail = lcDetails.Length
                        For i As Integer = 0 To lsDetail - 1
                            lcOutput = lcOutput.Replace("{" + i.ToString.Trim + "}", lcDetails(i))
                        Next
                    End If

                    ' The error number combines procedure and code as SP_Name(Err_Code).
                    loResultEx.Add(New R_Error(item(0).ToString.Trim + "(" + item(1).ToString.Trim + ")", lcOutput))
                Next
            End If

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            loDb = Nothing
        End Try

        ' Only a failure to read the table is thrown here; the recorded procedure errors are
        ' returned for the caller to raise, and an empty R_Exception means none were recorded.
        loEx.ThrowExceptionIfErrors()

        Return loResultEx
    End Function

#End Region
End Class
