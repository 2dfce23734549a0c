Imports System.Diagnostics
Imports System.IO
Imports R_BackEnd

' The screen test classes start their own host (IClassFixture), one class after the other.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Company G43 of the GSM04300 tests (licensed, local currency IDR, admin with GSM04300 on the menu)
''' with its journal groups, categories, taxes, a department with its SR and PR request masters and
''' the products ZP1 (with stock and a movement) and ZP2; and a host of its own (G43TestHost.exe on
''' port 8740, 8741, ... one a test class), to which the client's service address is pointed.
''' </summary>
Public Class GSM043Fixture
    Implements IDisposable

    Public Const COMPANY As String = "G43"
    Private Shared _Count As Integer
    Private _Process As Process

    Public Sub New()
        ' the client's own start (R_Client.exe's Main)
        R_Client.R_ClientMain.R_Start()
        Cleanup()
        Execute("INSERT INTO SAM_COMPANIES (CCOMPANY_ID, CCOMPANY_NAME, CSMTP_ID, CLOCAL_CURRENCY) VALUES ('G43', 'Products test', 'SMTP01', 'IDR')")
        Execute("INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID, CMENU_ID) VALUES ('G43', 'admin', 'ADMIN')")
        Execute("INSERT INTO GST_LICENSE (CCOMPANY_ID, CLICENSE_MODE, NLICENSEE, NTIMEOUT) VALUES ('G43', 'CONCURRENT USER', 5, 30)")
        Execute("INSERT INTO SAM_MENU_PROGRAM (CCOMPANY_ID, CMENU_ID, CPROGRAM_ID, CBUTTON_ACCESS) VALUES ('G43', 'ADMIN', 'GSM04300', 'A,U,D,P,V')")
        Execute("INSERT INTO GSM_JOURNAL_GROUP (CCOMPANY_ID, CJRNGRP_TYPE, CJRNGRP_CODE, CJRNGRP_NAME) VALUES ('G43', '3', 'ZJ1', 'Stock'), ('G43', '3', 'ZJ2', 'Spares')")
        Execute("INSERT INTO GSM_CATEGORY (CCOMPANY_ID, CCATEGORY_ITEM, CCATEGORY_TYPE, CCATEGORY_CODE, CCATEGORY_DESC, CCATEGORY_PARENT) VALUES " &
                "('G43', '21', 'C', 'ZC1', 'Tools', ''), ('G43', '21', 'S', 'ZS1', 'Hand tools', 'ZC1')")
        Execute("INSERT INTO GSM_TAX (CCOMPANY_ID, CTAX_CODE, CTAX_NAME) VALUES ('G43', 'ZT1', 'Tax one')")
        Execute("INSERT INTO ICM_REQUEST_MASTER (CCOMPANY_ID, CDEPT_CODE, CREQUEST_CODE, CREQUEST_DESCRIPTION) VALUES ('G43', 'ZD1', 'ZR1', 'Store request')")
        Execute("INSERT INTO PJM_REQUEST_MASTER (CCOMPANY_ID, CDEPT_CODE, CREQUEST_CODE, CREQUEST_DESCRIPTION) VALUES ('G43', 'ZD1', 'ZQ1', 'Purchase request')")
        AddProducts()
    End Sub

    Public Shared Sub AddProducts()
        Execute("DELETE FROM GSM_PRODUCT WHERE CCOMPANY_ID = 'G43'")
        Execute("INSERT INTO GSM_PRODUCT (CCOMPANY_ID, CPRODUCT_ID, CPRODUCT_NAME, CPRODUCT_NAME_ALIAS, CCREATED_COMPANY_ID, CJRNGRP_CODE, CCATEGORY_CODE, " &
                "CSCATEGORY_CODE, CUNIT1, CUNIT2, NCONV_FACTOR1, NQTY_ONHAND, CLAST_MOVE_DATE, LACTIVE_FLAG, DCREATE_DATE) VALUES " &
                "('G43', 'ZP1', 'Hammer', 'Hammer', 'G43', 'ZJ1', 'ZC1', 'ZS1', 'PCS', 'BOX', 10, 5, '20240301', 1, NOW()), " &
                "('G43', 'ZP2', 'Wrench', 'Wrench', 'G43', 'ZJ2', 'ZC1', '', 'PCS', '', 0, 0, '', 1, NOW())")
    End Sub

    ''' <summary>
    ''' Starts the host copy; the back tests need none.
    ''' </summary>
    Public Sub StartHost()
        If _Process IsNot Nothing Then Return
        Dim lcBaseAddress As String = "127.0.0.1:" & (8740 + Threading.Interlocked.Increment(_Count) - 1) & "/"
        Dim lcBin As String = Path.GetDirectoryName(GetType(GSM043Fixture).Assembly.Location)
        _Process = TestHost.StartHost(lcBin, "G43TestHost", lcBaseAddress)
    End Sub

    Public Shared Sub Cleanup()
        For Each lcTable In {"SAM_COMPANIES", "SAM_USER_COMPANY", "SAM_MENU_PROGRAM", "GST_LICENSE", "SAT_LOCKING", "GSM_JOURNAL_GROUP", "GSM_CATEGORY",
                             "GSM_TAX", "ICM_REQUEST_MASTER", "PJM_REQUEST_MASTER", "ICM_REQUEST_MASTER_DT", "PJM_REQUEST_MASTER_DT", "GSM_PRODUCT",
                             "GST_UPLOAD_ERROR_STATUS", "GSB_TRANSLATE"}
            Execute("DELETE FROM " & lcTable & " WHERE CCOMPANY_ID = 'G43'")
        Next
        Execute("DELETE FROM GSM_PRODUCT WHERE CPRODUCT_ID LIKE 'Z%'")
        Execute("UPDATE SAM_USER SET IFAILED_LOGIN = 0, DLAST_FAILED_LOGIN = NULL, DLOCKOUT_DATE = NULL WHERE CUSER_ID = 'admin'")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If _Process IsNot Nothing AndAlso Not _Process.HasExited Then _Process.Kill()
        Cleanup()
    End Sub

    Public Shared Sub Execute(pcQuery As String)
        Call New R_Db().SqlExecNonQuery(pcQuery)
    End Sub

    Public Shared Function Scalar(pcQuery As String) As Object
        Dim loTable = New R_Db().SqlExecQuery(pcQuery)
        Return If(loTable.Rows.Count = 0, Nothing, loTable.Rows(0)(0))
    End Function
End Class
