Imports GSM00500Back
Imports GSM00500Common

''' <summary>
''' GSM00500 department tree and GSM00510-00512 users of a department, through the back classes.
''' </summary>
Public Class GSM00500Tests
    ''' <summary>
    ''' Property id that scopes every row these tests write and also names the root of the tree,
    ''' which is why the root's node reads "[0] TGS - TGS".
    ''' </summary>
    Private Const PROP As String = "TGS"

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this constructor resets the TGS
    ''' rows and rebuilds the same three-node tree before every test.
    ''' </summary>
    Public Sub New()
        ' The upload status rows are matched with LIKE 'TGS%' so the batch keys TGS1 and TGS2
        ' never meet rows left by an earlier run.
        Execute("DELETE FROM GSM_DEPARTMENT WHERE CPROPERTY_ID = 'TGS'; DELETE FROM GSM_DEPT_USER WHERE CPROPERTY_ID = 'TGS';" &
                "DELETE FROM GSM_TRANSACTION_DEPARTMENT WHERE CPROPERTY_ID = 'TGS'; DELETE FROM GSM_CENTER WHERE CPROPERTY_ID = 'TGS';" &
                "DELETE FROM GST_UPLOAD_PROCESS_STATUS WHERE CKEY_GUID LIKE 'TGS%'")
        ' InitializeDepartment creates the level 0 root for the property; the departments saved
        ' next hang under it.
        Dim loCls As New GSM00500Cls()
        loCls.InitializeDepartment(PROP, "admin")
        ' FIN goes under the root at level 1 and TAX under FIN at level 2, the levels the level
        ' rule in DepartmentRulesGiveTheirMessages expects.
        Save(loCls, "FIN", "Finance", PROP, 1, eCRUDMode.AddMode)
        Save(loCls, "TAX", "Tax", "FIN", 2, eCRUDMode.AddMode)
    End Sub

    ''' <summary>
    ''' Lookups and deletes fill only the code and pass an empty name and parent with level 0, since
    ''' the back class keys the record by property and code.
    ''' </summary>
    Private Shared Function Dept(pcCode As String, pcName As String, pcParent As String, piLevel As Integer) As GSM00500DTO
        Return New GSM00500DTO With {.CPROPERTY_ID = PROP, .cDeptCode = pcCode, .cDeptName = pcName, .cParentDept = pcParent, .iDeptLevel = piLevel,
                                     .cCenterCode = "", .lActiveFlag = True, .cNonActiveDate = "", .cCreateBy = "admin", .cUpdateBy = "admin"}
    End Function

    Private Shared Sub Save(poCls As GSM00500Cls, pcCode As String, pcName As String, pcParent As String, piLevel As Integer, peMode As eCRUDMode)
        poCls.R_Save(Dept(pcCode, pcName, pcParent, piLevel), peMode)
    End Sub

    ''' <summary>
    ''' The flag goes into lActiveFlag, where the tests use it as "show inactive": with FIN and TAX
    ''' inactive, False lists only the root and True lists all three. The result is sorted by code
    ''' and gives each node's "[level] code - name" text.
    ''' </summary>
    Private Shared Function Tree(plInactive As Boolean) As List(Of String)
        Return New GSM00500Cls().getListOfDepartments(New GSM00500DTO With {.CPROPERTY_ID = PROP, .lActiveFlag = plInactive}).
            OrderBy(Function(x) x.cDeptCode).Select(Function(x) x.cNodeName).ToList()
    End Function

    <Fact>
    Public Sub TreeIsInitialisedListedEditedMovedAndDeleted()
        Dim loCls As New GSM00500Cls()
        ' Sorted by code, the root TGS comes after FIN and TAX.
        Assert.Equal({"[1] FIN - Finance", "[2] TAX - Tax", "[0] TGS - TGS"}, Tree(False))
        ' A second initialisation adds no second root: the count stays 3.
        loCls.InitializeDepartment(PROP, "admin")
        Assert.Equal(3, Tree(False).Count)

        ' The edit gives FIN a new name and the center C01; the record read back also carries the
        ' parent's name, here the root's TGS.
        Dim loEdit = Dept("FIN", "Finance Dept", PROP, 1)
        loEdit.cCenterCode = "C01"
        loCls.R_Save(loEdit, eCRUDMode.EditMode)
        Dim loRecord = loCls.R_GetRecord(Dept("FIN", "", "", 0))
        Assert.Equal({"Finance Dept", "C01", "TGS"}, {loRecord.cDeptName, loRecord.cCenterCode, loRecord.cParentDeptName})

        ' Drag and drop: TAX moves from FIN (level 1) to the root and becomes level 1.
        Dim loMoved = loCls.RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(New GSM00500DTO With {.CPROPERTY_ID = PROP, .cDeptCode = "TAX", .cParentDept = PROP, .cUpdateBy = "admin"})
        ' The level is turned into a string so that both values compare in one string array; 1 is
        ' one more than the root's level 0.
        Assert.Equal({PROP, "1"}, {loMoved.cParentDept, CStr(loMoved.iDeptLevel)})
        ' With TAX gone from under FIN, FIN has no child level left and the check gives 0.
        Assert.Equal(0, loCls.CheckLevelChild(Dept("FIN", "", "", 0)))

        ' TAX has no children and no transactions at this point, so the delete goes through and
        ' the tree keeps only FIN under its new name and the root.
        loCls.R_Delete(Dept("TAX", "", "", 0))
        Assert.Equal({"[1] FIN - Finance Dept", "[0] TGS - TGS"}, Tree(False))
    End Sub

    <Fact>
    Public Sub DepartmentRulesGiveTheirMessages()
        Dim loCls As New GSM00500Cls()
        ' Message asserts that the action throws R_Exception and returns the first error's
        ' description; Contains checks only a fragment of that text.
        Assert.Contains("already exists", Message(Sub() Save(loCls, "FIN", "Again", PROP, 1, eCRUDMode.AddMode)))
        ' T2 at level 1 under FIN, itself at level 1, is refused because a child's level must be
        ' above its parent's.
        Assert.Contains("greater than the level of its parent", Message(Sub() Save(loCls, "T2", "Flat", "FIN", 1, eCRUDMode.AddMode)))
        Assert.Contains("not found", Message(Sub() Save(loCls, "NONE", "None", PROP, 1, eCRUDMode.EditMode)))
        ' FIN still has TAX under it, so it cannot be deleted.
        Assert.Contains("parent of other departments", Message(Sub() loCls.R_Delete(Dept("FIN", "", "", 0))))
        ' A transaction row that names TAX is enough to block its delete even though TAX has no
        ' children.
        Execute("INSERT INTO GSM_TRANSACTION_DEPARTMENT (CPROPERTY_ID, CTRANSACTION_CODE, CDEPT_CODE) VALUES ('TGS', '110010', 'TAX')")
        Assert.Contains("used in transactions", Message(Sub() loCls.R_Delete(Dept("TAX", "", "", 0))))

        ' Deactivating a parent with an active child is refused; the child goes first, then the
        ' parent, and reactivating the child waits for its parent.
        Dim loOff = Dept("FIN", "Finance", PROP, 1)
        loOff.lActiveFlag = False
        loOff.cNonActiveDate = "20240101"
        ' FIN cannot go inactive while TAX under it is still active.
        Assert.Contains("active child departments", Message(Sub() loCls.R_Save(loOff, eCRUDMode.EditMode)))
        Dim loTaxOff = Dept("TAX", "Tax", "FIN", 2)
        loTaxOff.lActiveFlag = False
        ' TAX is saved inactive without a non-active date, and the save is accepted.
        loCls.R_Save(loTaxOff, eCRUDMode.EditMode)
        loCls.R_Save(loOff, eCRUDMode.EditMode)
        ' With FIN inactive, no new department may be added under it.
        Assert.Contains("Parent department is inactive", Message(Sub() Save(loCls, "SUB", "Sub", "FIN", 2, eCRUDMode.AddMode)))
        ' Both FIN and TAX are inactive, so the active-only tree keeps just the root while the
        ' full tree still has three nodes.
        Assert.Equal({"[0] TGS - TGS"}, Tree(False))
        Assert.Equal(3, Tree(True).Count)
        ' TAX stays inactive while its parent FIN is inactive.
        Assert.Contains("cannot be activated", Message(Sub() loCls.ActivateProcess(Dept("TAX", "", "FIN", 2))))
        ' FIN's parent, the root, is active, so FIN can be activated and the returned record
        ' carries the active flag.
        Assert.True(loCls.ActivateProcess(Dept("FIN", "", PROP, 1)).lActiveFlag)
        ' Activation also clears the non-active date saved earlier for FIN to an empty string.
        Assert.Equal("", Scalar("SELECT CNON_ACTIVE_DATE FROM GSM_DEPARTMENT WHERE CPROPERTY_ID = 'TGS' AND CDEPT_CODE = 'FIN'"))
    End Sub

    <Fact>
    Public Sub CombosListPropertiesAndActiveCenters()
        ' One active and one inactive center, so the combo check below can tell them apart.
        Execute("INSERT INTO GSM_CENTER (CPROPERTY_ID, CCENTER_CODE, CCENTER_NAME, LACTIVE_FLAG) VALUES ('TGS', 'C1', 'Main', 1), ('TGS', 'C2', 'Old', 0)")
        Dim loCls As New GSM00500Cls()
        ' The center combo lists active centers only: C1 appears, C2 does not.
        Assert.Equal({"C1"}, loCls.getCmbCenterCode(New GSM00500DTO With {.CPROPERTY_ID = PROP}).Select(Function(x) x.cCode))
        ' The property combo reads the loaded database, where admin of company RCD has property
        ' P002.
        Assert.Contains("P002", loCls.getComboPropertyList(New GSM00500DTO With {.cCompanyId = "RCD", .cUserId = "admin"}).Select(Function(x) x.CCODE))
        ' The load check: True while the tree has unused departments and the property no transactions.
        Assert.True(loCls.CheckLoad(PROP))
        Execute("INSERT INTO GSM_TRANSACTION_DEPARTMENT (CPROPERTY_ID, CTRANSACTION_CODE, CDEPT_CODE) VALUES ('TGS', '110010', 'FIN')")
        ' A single transaction row for FIN turns the load check off.
        Assert.False(loCls.CheckLoad(PROP))
    End Sub

    <Fact>
    Public Sub UsersOfADepartmentAreAddedCopiedAndDeleted()
        Dim loCls As New GSM00510Cls()
        Dim loUser = New GSM00510DTO With {.CPROPERTY_ID = PROP, .cDeptCode = "FIN", .cUserId = "admin", .cCreateBy = "admin"}
        ' FIN gets admin as its first user; the same DTO is reused below for the duplicate, list
        ' and delete checks.
        loCls.R_Save(loUser, eCRUDMode.AddMode)
        ' Adding the same user to the same department a second time is refused.
        Assert.Contains("already assigned", Message(Sub() loCls.R_Save(loUser, eCRUDMode.AddMode)))
        ' A user id that does not exist as a user is refused.
        Assert.Contains("User not found", Message(Sub() loCls.R_Save(New GSM00510DTO With {.CPROPERTY_ID = PROP, .cDeptCode = "FIN", .cUserId = "nobody"}, eCRUDMode.AddMode)))
        Assert.Equal({"admin"}, loCls.getListOfUser(loUser).Select(Function(x) x.cUserId))
        ' P001 has a FIN too: TAX is listed once, under this property's FIN.
        Assert.Equal({"FIN:TGS", "TAX:FIN"}, loCls.getListOfUserDepartment(New GSM00510DTO With {.CPROPERTY_ID = PROP}).
                     Select(Function(x) x.cDeptCode & ":" & x.cParentDept).OrderBy(Function(x) x))

        ' GSM00511: the users of FIN that TAX lacks are offered unselected.
        Dim loCopy = loCls.getListUserCopyDepartment(New GSM00511DTO With {.CPROPERTY_ID = PROP, .cDeptCode = "TAX", .cFromDeptCode = "FIN"})
        ' admin is on FIN but not on TAX, so it is offered, not yet ticked.
        Assert.Equal({"admin:False"}, loCopy.Select(Function(x) x.cUserId & ":" & x.lSelected))
        ' For TAX, the copy source combo offers only FIN: neither TAX itself nor the root TGS is
        ' listed.
        Assert.Equal({"FIN"}, loCls.getCmbFromDept(New GSM00511DTO With {.CPROPERTY_ID = PROP, .cDeptCode = "TAX"}).Select(Function(x) x.cDeptCode))

        ' The batch of GSM00511/GSM00512 replaces the users of the department.
        loCls.R_BatchProcess(Batch("TGS1", {"admin"}))
        ' After the batch, the users of TAX are exactly the list sent in it.
        Assert.Equal({"admin"}, loCls.getListOfUserMultiple(New GSM00511DTO With {.CPROPERTY_ID = PROP, .cDeptCode = "TAX"}).Select(Function(x) x.cUserId))
        ' The batch leaves its status row under the guid given in its key, here with IFINISH 1.
        Assert.Equal(1, CInt(Scalar("SELECT IFINISH FROM GST_UPLOAD_PROCESS_STATUS WHERE CKEY_GUID = 'TGS1'")))

        loCls.R_Delete(loUser)
        Assert.Empty(loCls.getListOfUser(loUser))
        ' Deleting a user who is no longer assigned is refused.
        Assert.Contains("not assigned", Message(Sub() loCls.R_Delete(loUser)))
    End Sub

    <Fact>
    Public Sub BatchWithAnUnknownUserChangesNothing()
        Dim loCls As New GSM00510Cls()
        ' The batch sends admin and an unknown user; the unknown one makes it throw.
        Assert.Contains("User not found", Message(Sub() loCls.R_BatchProcess(Batch("TGS2", {"admin", "nobody"}))))
        ' No TGS user rows exist afterwards, so admin was not written to TAX either: the batch
        ' changes nothing when one user is unknown.
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM GSM_DEPT_USER WHERE CPROPERTY_ID = 'TGS'")))
        ' The status row is still written for TGS2, here with IFINISH 9 instead of the 1 of the
        ' successful batch.
        Assert.Equal(9, CInt(Scalar("SELECT IFINISH FROM GST_UPLOAD_PROCESS_STATUS WHERE CKEY_GUID = 'TGS2'")))
    End Sub

    ''' <summary>
    ''' The guid both keys the batch and names its status row; BigObject carries the serialized user
    ''' list, and the user parameters name the property, the target department TAX and the acting
    ''' user.
    ''' </summary>
    Private Shared Function Batch(pcGuid As String, paUsers As String()) As R_BatchProcessPar
        Return New R_BatchProcessPar With {
            .Key = New R_UploadAndProcessKey With {.COMPANY_ID = "RCD", .USER_ID = "admin", .KEY_GUID = pcGuid},
            .BigObject = R_Utility.Serialize(paUsers.Select(Function(x) New GSM00500CommonDTO With {.cUserId = x}).ToList()),
            .UserParameters = New List(Of R_KeyValue) From {New R_KeyValue With {.Key = "CPROPERTY_ID", .Value = PROP},
                                                            New R_KeyValue With {.Key = "cDeptCode", .Value = "TAX"},
                                                            New R_KeyValue With {.Key = "cUserId", .Value = "admin"}}}
    End Function

    <Fact>
    Public Sub UploadPreviewMarksExistingCodesAndParents()
        ' The preview checks each Excel row against the database without saving anything.
        Dim loRows = New GSM00500Cls().getDeptDB(New List(Of GSM00500ExcelDTO) From {
            New GSM00500ExcelDTO With {.CPROPERTY_ID = PROP, .cDeptCode = "FIN", .cParentDeptCode = PROP, .iDeptLevel = 1},
            New GSM00500ExcelDTO With {.CPROPERTY_ID = PROP, .cDeptCode = "NEW", .cParentDeptCode = "XX", .iDeptLevel = 2}})
        ' FIN exists and its parent resolves to the root's name; NEW is new and its parent XX
        ' resolves to "*** Not Found ***".
        Assert.Equal({"FIN:True:TGS", "NEW:False:*** Not Found ***"}, loRows.Select(Function(x) x.cDeptCode & ":" & x.lExist & ":" & x.cParentDeptName))
    End Sub
End Class
