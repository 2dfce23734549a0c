''' <summary>
''' The parts of R_BackEnd that need no database: the record cycle of R_BusinessObject, R_Db's
''' connection settings from R_DBSection with the MeldaFen messages of its errors, the access
''' token of R_TokenHelper, and the session values the token inspector sets for each request.
''' </summary>
Public Class BackEndTests

    <Serializable()>
    Public Class TestDTO
        Inherits R_BackEnd.R_DTOBase
        Public Property CID As String
        Public Property CNAME As String
    End Class

    ''' <summary>
    ''' A back class as the parts write them; it records what the base calls.
    ''' </summary>
    Private Class TestCls
        Inherits R_BusinessObject(Of TestDTO)
        ''' <summary>
        ''' Each override appends to this list, so tests can check which overrides the base class
        ''' called and in what order.
        ''' </summary>
        Public ReadOnly Calls As New List(Of String)

        Protected Overrides Function R_Display(poEntity As TestDTO) As TestDTO
            ' A plain Exception; the tests expect the base class to hand it on wrapped in an
            ' R_Exception.
            If poEntity.CID = "" Then Throw New Exception("No key")
            Calls.Add("Display " & poEntity.CID)
            Return New TestDTO With {.CID = poEntity.CID, .CNAME = "Stored"}
        End Function

        ''' <summary>
        ''' Errors are gathered in one R_Exception and thrown only when at least one was added; the
        ''' name is trimmed before the base stores it.
        ''' </summary>
        Protected Overrides Sub R_Saving(poNewEntity As TestDTO, poCRUDMode As eCRUDMode)
            Dim loEx As New R_Exception()
            If poNewEntity.CNAME = "" Then
                loEx.Add("PS001", "Name is required")
            Else
                Calls.Add("Saving " & poCRUDMode.ToString())
                poNewEntity.CNAME = poNewEntity.CNAME.Trim()
            End If
            loEx.ThrowExceptionIfErrors()
        End Sub

        Protected Overrides Sub R_Deleting(poEntity As TestDTO)
            Calls.Add("Deleting " & poEntity.CID)
        End Sub
    End Class

    <Fact>
    Public Sub BusinessObject_RunsDisplaySavingAndDeleting()
        Dim loCls As New TestCls()

        Assert.Equal("Stored", loCls.R_GetRecord(New TestDTO With {.CID = "A"}).CNAME)
        ' The save result is "Stored" rather than the trimmed "New", so the base returns what
        ' R_Display gives after R_Saving.
        Assert.Equal("Stored", loCls.R_Save(New TestDTO With {.CID = "A", .CNAME = " New "}, eCRUDMode.AddMode).CNAME)
        loCls.R_Delete(New TestDTO With {.CID = "A"})

        ' The expected sequence shows that delete reaches R_Deleting without a display first,
        ' while the save is followed by a display.
        Assert.Equal({"Display A", "Saving AddMode", "Display A", "Deleting A"}, loCls.Calls)
    End Sub

    <Fact>
    Public Sub BusinessObject_HandsErrorsOnAsR_Exception()
        Dim loCls As New TestCls()

        Dim loSaveEx = Assert.Throws(Of R_Exception)(Function() loCls.R_Save(New TestDTO With {.CID = "A", .CNAME = ""}, eCRUDMode.EditMode))
        Assert.Equal("PS001", loSaveEx.ErrorList.Single().ErrNo)
        ' The exception from R_Display arrives as an R_Exception whose single error carries the
        ' original message.
        Dim loDisplayEx = Assert.Throws(Of R_Exception)(Function() loCls.R_GetRecord(New TestDTO With {.CID = ""}))
        Assert.Equal("No key", loDisplayEx.ErrorList.Single().ErrDescp)
        ' Neither failing call reached a Calls.Add, since both threw before it.
        Assert.Empty(loCls.Calls)
    End Sub

    <Fact>
    Public Sub Db_ReadsTheConnectionFromR_DBSectionAndDecryptsThePassword()
        Dim loDb As New R_Db()

        ' Reads the default connection from R_DBSection in the test configuration; the password
        ' shown is the decrypted value.
        Dim loAttr = loDb.GetConnectionAttribute()

        Assert.Equal(45, loDb.GetCommandTimeoutDefault())
        Assert.Equal("Server=127.0.0.1;Password=secret", loAttr.ConnectionString)
        Assert.Equal("SqlServerStandIn", loAttr.Provider)
    End Sub

    <Fact>
    Public Sub Db_ReportsAMissingPasswordWithTheMeldaFenMessage()
        ' Starts with no internal context.
        R_Context._SetInternalContext(Nothing)

        ' The connection named NoPassword has no password keyword, and the single error EBC010
        ' names that connection in its text.
        Dim loEx = Assert.Throws(Of R_Exception)(Function() New R_Db().GetConnectionAttribute("NoPassword"))

        Assert.Equal("EBC010", loEx.ErrorList.Single().ErrNo)
        Assert.Equal("The password keyword is missing from the connection string (Connection NoPassword)", loEx.ErrorList.Single().ErrDescp)
    End Sub

    <Fact>
    Public Sub TokenHelper_ValidatesItsOwnTokenUntilItExpires()
        Dim loData As New R_AuthenticationData With {.TokenType = R_TokenHelper.TOKEN_TYPE_INTERNAL, .UserID = "admin", .Password = "x", .ExpiredDays = 1}
        Dim lcToken = R_TokenHelper.GenerateTokenAccess(loData)
        loData.UserID = "other"
        ' A token for a different user, whose payload part is spliced into the first token below.
        Dim laOther = R_TokenHelper.GenerateTokenAccess(loData).Split("."c)
        Dim laParts = lcToken.Split("."c)
        loData.ExpiredDays = -1

        Assert.True(R_TokenHelper.ValidateTokeAccess(lcToken))
        ' ExpiredDays -1 yields a token that is already expired, so validation throws an
        ' R_Exception whose message contains Session Token Expired.
        Assert.Contains("Session Token Expired", Assert.Throws(Of R_Exception)(Function() R_TokenHelper.ValidateTokeAccess(R_TokenHelper.GenerateTokenAccess(loData))).Message)
        ' Another payload under this token's signature fails verification.
        Assert.Throws(Of R_Exception)(Function() R_TokenHelper.ValidateTokeAccess(laParts(0) & "." & laOther(1) & "." & laParts(2)))
    End Sub

    ''' <summary>
    ''' Named as the login service, for which the inspector asks no token and no licence.
    ''' </summary>
    Private Class LoginService
    End Class

    <Fact>
    Public Sub TokenInspector_ClearsTheSessionForARequestWithoutContextHeader()
        ' The inspector works from OperationContext.Current, so a context is built around a client
        ' channel; its address is never contacted.
        Dim loChannel = CType(New ServiceModel.ChannelFactory(Of IR_SecurityPolicyService)(New ServiceModel.BasicHttpBinding(), "http://127.0.0.1/").CreateChannel(), ServiceModel.IContextChannel)
        ServiceModel.OperationContext.Current = New ServiceModel.OperationContext(loChannel)
        ' One thread: a request with a session header, then one without; each starts with an empty call context, as in the host.
        For Each llHeader In {True, False}
            R_Context._SetInternalContext(Nothing)
            Dim loRequest = ServiceModel.Channels.Message.CreateMessage(ServiceModel.Channels.MessageVersion.Soap11, "urn:test/Op")
            If llHeader Then loRequest.Headers.Add(ServiceModel.Channels.MessageHeader.CreateHeader("R_InternalContext", "", New Dictionary(Of String, Object) From {{"USER_ID", "admin"}, {"COMPANY_ID", "RCD"}}))
            ' IncomingMessage has no public setter, so reflection sets it to the request under
            ' test.
            GetType(ServiceModel.OperationContext).GetProperty("IncomingMessage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(ServiceModel.OperationContext.Current, loRequest)
            ' A LoginService instance means the inspector asks for no token or licence, leaving
            ' only the context header to handle.
            Call New R_TokenContextInspector().AfterReceiveRequest(loRequest, Nothing, New ServiceModel.InstanceContext(New LoginService()))
            ' With the header the values come from it; without it both are empty, giving a single
            ' space.
            Assert.Equal(If(llHeader, "admin RCD", " "), R_BackGlobalVar.USER_ID & " " & R_BackGlobalVar.COMPANY_ID)
        Next
        ' The operation context is process-wide for this thread and is cleared so it does not
        ' reach other tests.
        ServiceModel.OperationContext.Current = Nothing
    End Sub

End Class
