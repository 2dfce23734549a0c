Imports System.IO.Compression
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Text
Imports System.Threading.Tasks
Imports IExtension

''' <summary>
''' NQTY is nullable, so a missing quantity can round-trip through DBNull in the mapping test.
''' </summary>
<Serializable()>
Public Class ItemDTO
    Public Property CCODE As String
    Public Property NQTY As Integer?
End Class

''' <summary>
''' Non-nullable quantity, as used by the text file readers and writers.
''' </summary>
Public Class LineDTO
    Public Property CCODE As String
    Public Property NQTY As Integer
End Class

Public Class R_CommonTests
    ''' <summary>
    ''' The list order differs from Order, and output follows Order: "A01" padded to five
    ''' characters, then 7 right-aligned in four, gives "A01     7".
    ''' </summary>
    Private Shared ReadOnly goFixed As New List(Of R_FixedLengthFieldParameter) From {
        New R_FixedLengthFieldParameter With {.FieldName = "NQTY", .FieldLength = 4, .FieldType = GetType(Integer), .Order = 2},
        New R_FixedLengthFieldParameter With {.FieldName = "CCODE", .FieldLength = 5, .Order = 1}}
    ''' <summary>
    ''' Shared by the fixed-width and delimited tests and their expected lines.
    ''' </summary>
    Private Shared ReadOnly goLines As New List(Of LineDTO) From {
        New LineDTO With {.CCODE = "A01", .NQTY = 7}, New LineDTO With {.CCODE = "B02", .NQTY = 12}}

    <Fact>
    Sub Context_TravelsInMessageHeaders()
        ' A value set on the caller's context is carried by BeforeSendRequest in the
        ' R_CustomContext header.
        R_Utility.R_SetContext("CUSER_ID", "U1")
        Dim loInspector As New R_ServiceContextMessageInspector
        Dim loRequest As Message = Message.CreateMessage(MessageVersion.Soap11, "Op")
        loInspector.BeforeSendRequest(loRequest, Nothing)
        Assert.Equal("U1", loRequest.Headers.GetHeader(Of Dictionary(Of String, Object))("R_CustomContext", "")("CUSER_ID"))

        ' The reply's context replaces the caller's, and later work on other threads sees it.
        Dim loReply As Message = Message.CreateMessage(MessageVersion.Soap11, "OpResponse")
        loReply.Headers.Add(MessageHeader.CreateHeader("R_CustomContext", "", New Dictionary(Of String, Object) From {{"CUSER_ID", "U2"}}))
        loInspector.AfterReceiveReply(loReply, Nothing)
        ' Task.Run reads the context on another thread and still sees U2 from the reply.
        Assert.Equal("U2", Task.Run(Function() R_Utility.R_GetContext("CUSER_ID")).Result)

        ' The server's encrypt key is decrypted each time it is set, also on a second set.
        For Each lcKey In {"first key", "second key"}
            ' The value is a pair of ciphertexts built with R_Utility.Encrypt; the stored entry
            ' must read back as the plain key both times, the second set replacing the first.
            R_Context._SetServerContext("_ENCRYPTKEY", {R_Utility.Encrypt(lcKey, "inner"), R_Utility.Encrypt("inner", "YOUR_DECRYPTION_KEY")})
            Assert.Equal(lcKey, TryCast(R_Context._GetServerContext("_ENCRYPTKEY"), String))
        Next

        ' The streaming context is a separate dictionary, set and read back whole.
        R_Utility.R_SetStreamingContext(New Dictionary(Of String, Object) From {{"CPROPERTY_ID", "P1"}})
        Assert.Equal("P1", R_Utility.R_GetStreamingContext()("CPROPERTY_ID"))
    End Sub

    <Fact>
    Sub Message_ComesFromTheNamespaceResource()
        ' The lookup ignores case, as "ps001" finds PS001 in the resource for the type's
        ' namespace.
        Assert.Equal("Please select a file", R_Utility.R_GetMessage(GetType(R_CommonTests), "ps001"))
        Dim loError As R_Error = R_Utility.R_GetError(GetType(R_CommonTests), "PS001")
        Assert.Equal({"PS001", "Please select a file"}, {loError.ErrNo, loError.ErrDescp})
    End Sub

    <Fact>
    Sub Chunks_RecombineAfterAStreamMessage()
        Dim loList As List(Of ItemDTO) = Enumerable.Range(1, 40).Select(Function(i) New ItemDTO With {.CCODE = "C" & i, .NQTY = i}).ToList()
        ' Forty items exceed 200 bytes, so the data must split into several chunks, none longer
        ' than the limit.
        Dim loChunks As IList(Of Byte()) = loList.R_GetChunkData(200)
        Assert.True(loChunks.Count > 1 AndAlso loChunks.All(Function(x) x.Length <= 200))

        Dim loMessage As Message = R_StreamUtility(Of Byte()).WriteToMessage(loChunks.Select(Function(x) x), "GetList")
        ' The chunks go through a stream message and are recombined in order, so codes and
        ' quantities match the original list.
        Dim loBack As IList(Of ItemDTO) = R_Utility.R_CombineData(Of ItemDTO)(R_StreamUtility(Of Byte()).ReadFromMessage(loMessage))
        Assert.Equal(loList.Select(Function(x) x.CCODE & x.NQTY), loBack.Select(Function(x) x.CCODE & x.NQTY))
    End Sub

    <Fact>
    Sub Mapping_ListToTableAndBack()
        ' Item 2 has no quantity and so lands at row index 1 of the table.
        Dim loList As List(Of ItemDTO) = Enumerable.Range(1, 40).Select(Function(i) New ItemDTO With {.CCODE = "C" & i, .NQTY = If(i = 2, New Integer?(), i)}).ToList()
        Dim loTable As DataTable = R_Utility.R_ConvertTo(loList)
        ' The column takes the underlying Integer type, and the null becomes DBNull.
        Assert.Equal(GetType(Integer), loTable.Columns("NQTY").DataType)
        Assert.Equal(DBNull.Value, loTable.Rows(1)("NQTY"))

        Dim loBack As IList(Of ItemDTO) = R_Utility.R_ConvertTo(Of ItemDTO)(loTable)
        ' Converting back gives Nothing for that item, so its string is just "C2" on both sides.
        Assert.Equal(loList.Select(Function(x) x.CCODE & x.NQTY), loBack.Select(Function(x) x.CCODE & x.NQTY))
    End Sub

    <Fact>
    Sub Text_FixedWidthAndDelimitedFiles()
        ' The writers leave an Empty.txt in the current folder.
        Directory.SetCurrentDirectory(Path.GetTempPath())
        ' The same temporary file is rewritten by each writer in turn.
        Dim lcFile As String = Path.GetTempFileName()
        R_Text.R_WriteToFile(goLines, lcFile, goFixed)
        Assert.Equal({"A01     7", "B02    12"}, File.ReadAllLines(lcFile))
        ' Zero header lines to skip; trailing spaces in the code are removed on read, giving
        ' "A017".
        Assert.Equal({"A017", "B0212"}, R_Text.R_ReadFromFile(Of LineDTO)(lcFile, goFixed, 0).Select(Function(x) x.CCODE & x.NQTY))

        Dim loDelimited As New List(Of R_DelimiterFieldParameter) From {
            New R_DelimiterFieldParameter With {.FieldName = "CCODE", .IsFieldQuoted = True, .Order = 1},
            New R_DelimiterFieldParameter With {.FieldName = "NQTY", .FieldType = GetType(Integer), .Order = 2}}
        R_Text.R_WriteToFile(goLines, lcFile, loDelimited, ";", plWithHeader:=True)
        ' A header line comes first, the code is quoted and the number is not.
        Assert.Equal({"CCODE;NQTY", """A01"";7", """B02"";12"}, File.ReadAllLines(lcFile))
        Assert.Equal({"A017", "B0212"}, R_Text.R_ReadFromFile(Of LineDTO)(lcFile, loDelimited, ";").Select(Function(x) x.CCODE & x.NQTY))

        ' A file that another reader holds open is still read.
        Using loReader As New FileStream(lcFile, FileMode.Open, FileAccess.Read, FileShare.Read)
            ' The other stream is open with FileShare.Read, and GetByteFromFile must still read
            ' the same bytes.
            Assert.Equal(File.ReadAllBytes(lcFile), R_Utility.GetByteFromFile(lcFile))
        End Using
    End Sub

    ''' <summary>
    ''' A one-sheet .xlsx: a title in A1, headers in row 2, a blank row 4 and a cell outside the
    ''' range in A5.
    ''' </summary>
    Private Shared Function _MakeWorkbook() As String
        ' ".xlsx" is appended so ZipFile.Open creates a new archive beside the empty file that
        ' GetTempFileName leaves.
        Dim lcFile As String = Path.GetTempFileName() & ".xlsx"
        Dim lcMain As String = "http://schemas.openxmlformats.org/spreadsheetml/2006/main"
        Dim lcRel As String = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
        ' Inline strings keep the package to five parts with no shared-strings part; row 4 is left
        ' out to act as the blank row.
        Dim loParts As New Dictionary(Of String, String) From {
            {"[Content_Types].xml", "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
            {"_rels/.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""" & lcRel & "/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
            {"xl/workbook.xml", "<workbook xmlns=""" & lcMain & """ xmlns:r=""" & lcRel & """><sheets><sheet name=""Sheet1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""" & lcRel & "/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", "<worksheet xmlns=""" & lcMain & """><sheetData>" &
                "<row r=""1""><c r=""A1"" t=""inlineStr""><is><t>Items</t></is></c></row>" &
                "<row r=""2""><c r=""B2"" t=""inlineStr""><is><t>CCODE</t></is></c><c r=""C2"" t=""inlineStr""><is><t>CNAME</t></is></c><c r=""D2"" t=""inlineStr""><is><t>NQTY</t></is></c></row>" &
                "<row r=""3""><c r=""B3"" t=""inlineStr""><is><t>A01</t></is></c><c r=""C3"" t=""inlineStr""><is><t>Alpha</t></is></c><c r=""D3""><v>12</v></c></row>" &
                "<row r=""5""><c r=""A5"" t=""inlineStr""><is><t>x</t></is></c><c r=""B5""><v>202</v></c></row>" &
                "</sheetData></worksheet>"}}
        Using loZip As ZipArchive = ZipFile.Open(lcFile, ZipArchiveMode.Create)
            For Each loPart In loParts
                Using loWriter As New StreamWriter(loZip.CreateEntry(loPart.Key).Open())
                    loWriter.Write(loPart.Value)
                End Using
            Next
        End Using
        Return lcFile
    End Function

    Private Shared Function _ItemTable(pcName As String) As DataSet
        ' The table's columns come from ItemDTO, and its name must match the sheet to read.
        Dim loTable As DataTable = R_Utility.R_Createtable(Of ItemDTO)()
        loTable.TableName = pcName
        ' Rows without an NQTY cell get 0, which is why row 5 reads as "2020".
        loTable.Columns("NQTY").DefaultValue = 0
        Dim loSet As New DataSet
        loSet.Tables.Add(loTable)
        Return loSet
    End Function

    <Fact>
    Sub Excel_ReadsTheRangeByHeaderName()
        ' Headers come from row 2 of B2:D, so A1 and A5 fall outside; row 5 gives CCODE "202" and
        ' the default quantity 0.
        Dim loSet As DataSet = R_Excel.R_ReadFromExcel(_MakeWorkbook(), _ItemTable("Sheet1"), {"Sheet1"}, "B2:D", True)
        Dim loRows As IList(Of ItemDTO) = R_Utility.R_ConvertTo(Of ItemDTO)(loSet.Tables("Sheet1"))
        Assert.Equal({"A0112", "2020"}, loRows.Select(Function(x) x.CCODE & x.NQTY))
    End Sub

    <Fact>
    Sub Crypto_RoundTripsAndHashes()
        Dim lcCipher As String = R_Utility.Encrypt("secret pw", "key1")
        Assert.NotEqual("secret pw", lcCipher)
        ' The key is used without regard to case: "key1" encrypts and "KEY1" decrypts.
        Assert.Equal("secret pw", R_Utility.Decrypt(lcCipher, "KEY1"))
        Assert.Equal("secret pw", R_Utility.DecryptPbkdf2(R_Utility.EncryptPbkdf2("secret pw", "k"), "k"))

        Dim lcHash As String = R_Utility.HashPassword("pw", "U1")
        ' The same password and user give the same hash, while another user changes it.
        Assert.Equal(lcHash, R_Utility.HashPassword("pw", "U1"))
        Assert.NotEqual(lcHash, R_Utility.HashPassword("pw", "U2"))
    End Sub

    <Fact>
    Sub Logger_WritesEachErrorAndDetail()
        Dim loAppender As New log4net.Appender.MemoryAppender
        ' Sends the library's log output to memory so the rendered lines can be checked.
        log4net.Config.BasicConfigurator.Configure(log4net.LogManager.GetRepository(GetType(R_LoggerBase).Assembly), loAppender)
        Dim loError As New R_Error("E01", "Save failed")
        loError.ErrorDetails.Add(New R_ErrorDetail("D01", "Row 3"))
        Dim loEx As New R_Exception
        loEx.Add(loError)

        Call New R_LoggerBase(GetType(R_CommonTests)).Error(loEx)
        ' One line per error and one indented line per detail, each carrying its code in brackets.
        Assert.Equal({"[E01] Save failed", "   [detail D01] Row 3"}, loAppender.GetEvents().Select(Function(x) x.RenderedMessage))
    End Sub

    <Fact>
    Sub Exception_CrossesTheServiceAsFault()
        Dim loBack As New R_Exception
        loBack.Add("E01", "Not found")
        Dim loService As New R_Exception
        ' The nested R_Exception's errors are expected to surface as the service exception's own
        ' errors.
        loService.Add(CType(loBack, Exception))
        Dim loFault = Assert.Throws(Of FaultException(Of R_ServiceExceptions))(Sub() loService.ConvertAndThrowToServiceExceptionIfErrors())

        Dim loSerializer As New DataContractSerializer(GetType(R_ServiceExceptions))
        Dim loStream As New MemoryStream
        loSerializer.WriteObject(loStream, loFault.Detail)
        Dim lcXml As String = Encoding.UTF8.GetString(loStream.ToArray())
        ' The fault detail serialises with these data contract member names; the client reads it
        ' back from the same XML.
        Assert.Contains("<lcErrDescp>Not found</lcErrDescp><lcErrNo>E01</lcErrNo><llHasErrorDetail>false</llHasErrorDetail><loErrorDetails/>", lcXml)

        loStream.Position = 0
        Dim loClient As New R_Exception
        loClient.ErrorList.AddRange(CType(loSerializer.ReadObject(loStream), R_ServiceExceptions).Exceptions)
        ' The rebuilt client exception's message has the form "[code] description".
        Assert.Equal("[E01] Not found", Assert.Throws(Of R_Exception)(Sub() loClient.ThrowExceptionIfErrors()).Message)
    End Sub

    <Fact>
    Sub Failures_ReachTheCallerAsR_Exception()
        Dim loNone As New R_Exception
        ' With no errors neither call throws.
        loNone.ThrowExceptionIfErrors()
        loNone.ConvertAndThrowToServiceExceptionIfErrors()

        ' Three bytes are not serialised data, and the failure comes back as an R_Exception.
        Assert.Throws(Of R_Exception)(Function() R_Utility.R_CombineData(Of ItemDTO)({New Byte() {1, 2, 3}}))
        Assert.Equal("Please set File Name", Assert.Throws(Of R_Exception)(Function() R_Text.R_ReadFromFile(Of LineDTO)("missing.txt", goFixed)).ErrorList(0).ErrDescp)
        ' With no sheet names given, the table name Items is used, and the workbook has no sheet
        ' by that name.
        Assert.Contains("Sheet Items", Assert.Throws(Of R_Exception)(Function() R_Excel.R_ReadFromExcel(_MakeWorkbook(), _ItemTable("Items"), Nothing, "", True)).Message)
        ' A wrong key throws a plain Exception with this message rather than returning text.
        Assert.Equal("Decrypt process Fail", Assert.Throws(Of Exception)(Function() R_Utility.Decrypt(R_Utility.Encrypt("pw", "key1"), "key2")).Message)
        ' An unknown resource gives a message string instead of throwing.
        Assert.Equal("PS001 not found on resources!", R_Utility.R_GetMessage(GetType(Assert), "PS001"))
        Assert.Throws(Of R_Exception)(Function() R_Utility.HashPassword(Nothing, "U1"))
#Disable Warning BC40000
        Assert.Throws(Of R_Exception)(Sub() BelriVik.R_ImageResizer.R_BatchImageResize(Path.Combine(Path.GetTempPath(), "no such folder"), Path.GetTempPath(), 500))
#Enable Warning BC40000
    End Sub
End Class
