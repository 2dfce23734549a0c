' Business object over the GST_PARAMETER table. R_Display reads the parameter rows whose IDs are
' listed in the incoming entity's collection. R_Saving, in edit mode, writes each item's value
' back by ID on one shared connection. Both collect any exception into an R_Exception and rethrow
' it after cleanup through ThrowExceptionIfErrors. CheckCompany separately counts the rows in
' SAM_COMPANIES.
Imports R_Common
Imports R_BackEnd

Public Class SAM01400Cls
    Inherits R_BusinessObject(Of SAM01400DTO)
    Protected Overrides Sub R_Deleting(ByVal poEntity As SAM01400DTO)
    End Sub
    Protected Overrides Function R_Display(ByVal poEntity As SAM01400DTO) As SAM01400DTO
        Dim lcQuery As String
        Dim loDb As New R_Db()
        Dim loEx As New R_Exception
        Dim loRtn As SAM01400DTO
        Dim loResult As List(Of SAM01400DTOCollection)
        Dim loData As SAM01400DTOCollection
        Dim lcParamID As String

        Try
            lcQuery = "SELECT * "
            lcQuery += "FROM "
            lcQuery += "GST_PARAMETER (NOLOCK) "
            lcQuery += "WHERE CPARAMETER_ID IN ({0}) "

            lcParamID = ""

            For Each loData In poEntity.oGST0100DTOCollection
                ' Builds a comma-separated list of quoted IDs, doubling embedded single quotes;
                ' for example, IDs A and O'B give 'A','O''B'.
                lcParamID += IIf(lcParamID = "", "", ",") + "'" + Replace(loData.CPARAMETER_ID, "'", "''") + "'"
            Next

            ' The quoted list fills the {0} placeholder inside the IN clause.
            lcQuery = String.Format(lcQuery, lcParamID)

            loResult = loDb.SqlExecObjectQuery(Of SAM01400DTOCollection)(lcQuery)

            ' The returned entity is a new object carrying only the fetched rows in its
            ' collection.
            loRtn = New SAM01400DTO With {.oGST0100DTOCollection = loResult}

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors caught above surface here, so a failed query reaches the caller as an exception.
        loEx.ThrowExceptionIfErrors()

        Return loRtn
    End Function
    Protected Overrides Sub R_Saving(ByVal poNewEntity As SAM01400DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
        Dim lcQuery As String
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As Common.DbConnection
        Dim loData As SAM01400DTOCollection

        Try
            ' One connection serves every UPDATE in the loop below and is closed and disposed in
            ' Finally.
            loConn = loDb.GetConnection("")

            If poCRUDMode = eCRUDMode.AddMode Then
            ElseIf poCRUDMode = eCRUDMode.EditMode Then
                For Each loData In poNewEntity.oGST0100DTOCollection
                    lcQuery = "UPDATE GST_PARAMETER "
                    lcQuery += "SET "
                    lcQuery += "CPARAMETER_VALUE = '{0}' "
                    lcQuery += "WHERE CPARAMETER_ID = '{1}' "

                    ' Single quotes in both the value and the ID are doubled before being placed
                    ' inside the quoted literals.
                    lcQuery = String.Format(lcQuery, Replace(loData.CPARAMETER_VALUE, "'", "''"), Replace(loData.CPARAMETER_ID, "'", "''"))
                    loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
                Next
            End If

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConn IsNot Nothing Then

                If (loConn.State <> ConnectionState.Closed) Then

                    loConn.Close()

                End If

                loConn.Dispose()

                loConn = Nothing

            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Public Function CheckCompany() As Integer
        Dim lcQuery As String
        Dim loDb As New R_Db()
        Dim loEx As New R_Exception
        Dim loResult As List(Of Integer)
        Dim ldReturn As Integer

        Try
            lcQuery = "SELECT TEST = COUNT(1) "
            lcQuery += "FROM SAM_COMPANIES (NOLOCK) "

            loResult = loDb.SqlExecObjectQuery(Of Integer)(lcQuery)

            ' Gives 0 if no row comes back.
            ldReturn = loResult.FirstOrDefault

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return ldReturn
    End Function
End Class
