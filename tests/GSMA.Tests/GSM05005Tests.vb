Imports GSM05005Back
Imports GSM05005Common

''' <summary>
''' GSM05005 translation of the department names of property TGS (the caller's table and keys).
''' </summary>
Public Class GSM05005Tests
    ''' <summary>
    ''' This class works on property TGT and company TST, and it re-inserts the two departments
    ''' before each test so the listings start from the same two untranslated rows.
    ''' </summary>
    Public Sub New()
        Execute("DELETE FROM GSM_DEPARTMENT WHERE CPROPERTY_ID = 'TGT'; DELETE FROM GSB_TRANSLATE WHERE CCOMPANY_ID = 'TST';" &
                "INSERT INTO GSM_DEPARTMENT (CPROPERTY_ID, CDEPT_CODE, CDEPT_NAME) VALUES ('TGT', 'FIN', 'Finance'), ('TGT', 'HRD', 'Human Resources')")
    End Sub

    ''' <summary>
    ''' The DTO names the caller's table, key field, code and description fields and the language;
    ''' with no code it stands for the whole list, and with a code it stands for one row.
    ''' </summary>
    Private Shared Function Key(Optional pcCode As String = Nothing, Optional pcTranslation As String = Nothing) As GSM05005DTO
        Return New GSM05005DTO With {.cCompanyId = "TST", .cTableName = "GSM_DEPARTMENT", .cKeyField1 = "CPROPERTY_ID", .cKeyValue1 = "TGT",
                                     .cCodeFields = "CDEPT_CODE", .cDescField = "CDEPT_NAME", .cForeignLanguage = "id", .cCode = pcCode,
                                     .cTranslation = pcTranslation, .cUpdateBy = "admin"}
    End Function

    <Fact>
    Public Sub RowsAreListedAndTranslated()
        Dim loCls As New GSM05005Cls()
        ' Each row's key id joins the key value and the code with "|", as in "TGT|FIN"; no
        ' translation exists yet.
        Assert.Equal({"TGT|FIN:Finance:", "TGT|HRD:Human Resources:"}, loCls.getRefreshData(Key()).Select(Function(x) x.cKeyId & ":" & x.cDescription & ":" & x.cTranslation))
        loCls.R_Save(Key("FIN", "Keuangan"), eCRUDMode.EditMode)
        ' A second save of the same row replaces the first translation and adds no second one.
        loCls.R_Save(Key("FIN", "Bagian Keuangan"), eCRUDMode.EditMode)
        Assert.Equal("Bagian Keuangan", loCls.R_GetRecord(Key("FIN")).cTranslation)
        ' Only FIN is translated; HRD still has an empty translation.
        Assert.Equal({"Bagian Keuangan", ""}, loCls.getRefreshData(Key()).Select(Function(x) x.cTranslation))
    End Sub

    <Fact>
    Public Sub DeleteAndForeignNamesAreRefused()
        Dim loCls As New GSM05005Cls()
        ' Rows of this list cannot be deleted, so the delete gives a message.
        Assert.Contains("not deleted", Message(Sub() loCls.R_Delete(Key("FIN"))))
        Dim loBad = Key()
        ' A table name with more than a name in it is refused before any rows are read.
        loBad.cTableName = "GSM_DEPARTMENT; DROP TABLE X"
        Assert.Contains("Invalid table or field name", Message(Sub() loCls.getRefreshData(loBad)))
    End Sub
End Class
