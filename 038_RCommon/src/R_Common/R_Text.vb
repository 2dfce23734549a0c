' Reads and writes flat text files through FileHelpers, building the record classes at run time
' from lists of field parameters instead of from attributed classes. Each public method keeps the
' same order: check the error-mode and file-name arguments, sort the field parameters by Order,
' add them to a fixed-length or delimited class builder, create an engine over the generated
' record type, then read or write. Private reflection helpers copy values between the generated
' records and the caller's DTOs, DataTable rows or header/detail dictionaries, matching members by
' exact name. Any exception is added to an R_Exception and passed to ThrowExceptionIfErrors only
' after the Finally cleanup, so no method stops partway with its locals uncleared.
Namespace R_Common
''' <summary>
''' Every member is Shared and the class keeps no state of its own. Calls share nothing except the
''' Empty.txt file on disk that the write methods create and read.
''' </summary>
Public Class R_Text
#Region "Enum"

    Enum R_SelectorMode
        MasterIfBegins
        MasterIfEnds
        MasterIfContains
        MasterIfEnclosed
    End Enum

    ''' <summary>
    ''' With LogErrorAndContinue the caller must pass an error file. The engine is then switched to
    ''' SaveAndContinue, so bad lines are collected instead of stopping the run, and the collected
    ''' errors are saved to that file afterwards. With ThrowException the engine keeps the error
    ''' mode it was created with, and a parse failure reaches the Catch and then loEx.
    ''' </summary>
    Enum R_ErrorMode
        LogErrorAndContinue
        ThrowException
    End Enum
#End Region

#Region "Constant"
    ''' <summary>
    ''' Relative path, so it resolves against the process's current directory. The write methods
    ''' create it as a zero-byte file when it is missing, read it once through the engine and never
    ''' delete it.
    ''' </summary>
    Private Const _EMPTY_TEXT As String = "Empty.txt"
#End Region

#Region "Private"
    ''' <summary>
    ''' Turns each row into a new loType instance by copying every column into the public field
    ''' whose name equals the column name exactly; Type.GetField with only a name is case-sensitive.
    ''' Columns with no such field are skipped. A failed assignment, such as a DBNull into a typed
    ''' field, is swallowed and leaves that field at its default. An empty table gives an empty
    ''' list, and rows keep their table order.
    ''' </summary>
    Private Shared Function _ConvertCollection(poTable As System.Data.DataTable, loType As Type) As Collections.Generic.IList(Of Object)
        Dim llRtn As New Collections.Generic.List(Of Object)
        Dim loEntity As Object

        For Each drRow As DataRow In poTable.Rows
            ' loType needs a public parameterless constructor. A failure here is outside the inner
            ' Try, so it ends the whole conversion rather than one column.
            loEntity = Activator.CreateInstance(loType)
            For Each drCol As DataColumn In drRow.Table.Columns
                Try
                    Dim loInfo As Reflection.FieldInfo = loEntity.GetType().GetField(drCol.ColumnName)
                    If loInfo Is Nothing Then Continue For
                    loInfo.SetValue(loEntity, drRow(drCol.ColumnName))
                Catch ex As Exception
                    'Do nothing
                End Try
            Next
            llRtn.Add(loEntity)
        Next

        Return llRtn
    End Function

    ''' <summary>
    ''' Returning Nothing gives the default of T: Nothing for reference types, a zero-filled value
    ''' for value types.
    ''' </summary>
    Private Shared Function _GetDefault(Of T)() As T
        Return Nothing
    End Function
    ''' <summary>
    ''' Public despite the leading underscore. It maps every element of a non-generic list to a new
    ''' T through _ConvertFileDTOObject and keeps the input order. The header/detail readers call it
    ''' on each MasterDetails.Details array. A Nothing element fails on GetType in the helper,
    ''' outside its Try, so the error passes to the caller.
    ''' </summary>
    Public Shared Function _ConvertFileDTOCollection(Of T)(poList As IList) As Collections.Generic.IList(Of T)
        Dim llResult As New Collections.Generic.List(Of T)

        For Each lObject As Object In poList
            llResult.Add(_ConvertFileDTOObject(Of T)(lObject))
        Next

        Return llResult
    End Function
    ''' <summary>
    ''' Copies each public field of a generated FileHelpers record onto the public property of T
    ''' that has the same name. When a field has no matching property, GetProperty returns Nothing,
    ''' SetValue then throws and the Catch moves on to the next field; a type mismatch or a
    ''' read-only property is skipped the same way. Example: a record with fields Code and Qty and a
    ''' T with only a Code property gives a T whose Code is set and whose other members keep their
    ''' constructor values.
    ''' </summary>
    Private Shared Function _ConvertFileDTOObject(Of T)(poObject As Object) As T
        Dim loVarTarget As T = _GetDefault(Of T)()

        Dim loFileDTOType As Type = poObject.GetType
        Dim loFields() As System.Reflection.FieldInfo = loFileDTOType.GetFields()

        ' T must have a public parameterless constructor. Once this call succeeds, the default
        ' value from _GetDefault is replaced by a fresh instance.
        loVarTarget = Activator.CreateInstance(Of T)


        For Each loFileDTOField In loFields
            Try
                Dim loTargetProperty As System.Reflection.PropertyInfo = loVarTarget.GetType().GetProperty(loFileDTOField.Name)
                Dim loValue As Object = loFileDTOField.GetValue(poObject)
                loTargetProperty.SetValue(loVarTarget, loValue, Nothing)
            Catch ex As Exception
                Continue For
            End Try
        Next

        Return loVarTarget
    End Function
    ''' <summary>
    ''' Reverse of _ConvertFileDTOObject, used on the write path. It reads the properties that
    ''' TypeDescriptor reports for the declared type F, not for the runtime type of poEntity, and
    ''' writes each into the public field of the same name on a new poType instance. Properties with
    ''' no matching field are skipped. Assignment errors are swallowed, so that field keeps its
    ''' default in the record that gets written.
    ''' </summary>
    Private Shared Function _ConvertObject(Of F)(poEntity As F, poType As Type) As Object
        Dim loTypeTarget As Type = GetType(F)

        Dim loProps As System.ComponentModel.PropertyDescriptorCollection = System.ComponentModel.TypeDescriptor.GetProperties(loTypeTarget)
        Dim loEntity As Object = Activator.CreateInstance(poType)

        For Each loProp As System.ComponentModel.PropertyDescriptor In loProps
            Try
                Dim loInfo As Reflection.FieldInfo = loEntity.GetType().GetField(loProp.Name)
                If loInfo Is Nothing Then Continue For
                Dim loValue As Object = loProp.GetValue(poEntity)
                loInfo.SetValue(loEntity, loValue)
            Catch ex As Exception
                'nothing
            End Try
        Next
        Return loEntity
    End Function
    ''' <summary>
    ''' Projects each list element through _ConvertObject in list order, producing instances of the
    ''' generated record type that the engine's WriteFile can accept. An empty input gives an empty
    ''' result.
    ''' </summary>
    Private Shared Function _ConvertCollection(Of F)(poList As Global.System.Collections.Generic.IList(Of F), poType As Type) As Global.System.Collections.Generic.IList(Of Object)

        Dim llRtn As New Collections.Generic.List(Of Object)

        llRtn = (From loInfo In poList
                 Select _ConvertObject(loInfo, poType)).ToList()

        Return llRtn
    End Function
#End Region

#Region "Text to DTO"
#Region "Text to Dictionary via FileHelpers"

    'Assume maximum two records - H and D
    Public Shared Function R_ReadHdDtFile(Of H, D)(pcFileName As String, poHeaderParameterFields As List(Of R_FixedLengthFieldParameter), poDetailParameterFields As List(Of R_FixedLengthFieldParameter), _
                                                Optional peSelectorMode As R_SelectorMode = R_SelectorMode.MasterIfBegins, Optional pcSelector As String = "@", _
                                                Optional pcErrorFile As String = "", Optional peErrorMode As R_ErrorMode = R_ErrorMode.ThrowException) As Dictionary(Of H, List(Of D))
        ' Reads a master/detail fixed-length file into a dictionary. Each header line becomes a
        ' new H used as a key, and its value is the list of D objects built from the detail lines
        ' that follow it. Failures are collected in loEx so the Finally block runs before
        ' ThrowExceptionIfErrors.
        Dim loEx As New R_Exception
        Dim loResult As New Dictionary(Of H, List(Of D))
        ' The initial value matches the default selector mode, so it stays in force if
        ' peSelectorMode holds a value outside the four Case branches.
        Dim loSelectionMode As FileHelpers.MasterDetail.CommonSelector = FileHelpers.MasterDetail.CommonSelector.MasterIfBegins
        Dim loMasterDetailEngine As FileHelpers.MasterDetail.MasterDetailEngine = Nothing
        Dim loHeaderConstructor As FileHelpers.Dynamic.FixedLengthClassBuilder = Nothing
        Dim loDetailConstructor As FileHelpers.Dynamic.FixedLengthClassBuilder = Nothing

        Try
            ' The checks run inside the Try, so these errors go into loEx like any other. The
            ' error-file check comes first because log mode would otherwise have nowhere to save
            ' the errors it collects.
            If peErrorMode = R_ErrorMode.LogErrorAndContinue AndAlso String.IsNullOrWhiteSpace(pcErrorFile) = True Then
                Throw New Exception("Please set ErrorFile")
            End If
            ' A file that does not exist is reported here through loEx, before any builder or
            ' engine is created.
            If System.IO.File.Exists(pcFileName) = False Then
                Throw New Exception("Please set File Name")
            End If

            pcFileName = pcFileName.Trim()
            pcErrorFile = pcErrorFile.Trim()

            ' Maps each R_SelectorMode member to the FileHelpers CommonSelector of the same name,
            ' which the engine constructor takes below.
            Select Case peSelectorMode
                Case R_SelectorMode.MasterIfBegins
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfBegins
                Case R_SelectorMode.MasterIfContains
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfContains
                Case R_SelectorMode.MasterIfEnclosed
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfEnclosed
                Case R_SelectorMode.MasterIfEnds
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfEnds
            End Select

            ' Sorting matters because fixed-length fields are cut from the line left to right in
            ' the order they are added. Example: Name with Order 2 and length 10, and Code with
            ' Order 1 and length 5, give Code from characters 1 to 5 and Name from characters 6 to
            ' 15.
            poHeaderParameterFields = (From loInfo In poHeaderParameterFields
                                       Order By loInfo.Order
                                       Select loInfo).ToList()

            'Here is where we actually get FileHelpers to parse things.
            loHeaderConstructor = New FileHelpers.Dynamic.FixedLengthClassBuilder(GetType(H).Name.Trim)
            With loHeaderConstructor
                For Each loHeaderInfo In poHeaderParameterFields
                    ' The builder field name must equal an H property name for
                    ' _ConvertFileDTOObject to copy the value later. TrimMode.Both removes the
                    ' padding around each value, so "AB   " reads as "AB".
                    With .AddField(loHeaderInfo.FieldName, loHeaderInfo.FieldLength, loHeaderInfo.FieldType)
                        .TrimMode = FileHelpers.TrimMode.Both
                    End With
                Next
                'Nested FixedLength is not respecting FieldAlignment so need to set FixedMode Type
                .FixedMode = FileHelpers.FixedMode.AllowVariableLength

                ' Blank lines are skipped instead of being parsed as records.
                .IgnoreEmptyLines = True
            End With

            poDetailParameterFields = (From loInfo In poDetailParameterFields
                                       Order By loInfo.Order
                                       Select loInfo).ToList()

            ' The detail record class is named after D and built from the detail parameters in the
            ' same way. Its field names must match D's property names.
            loDetailConstructor = New FileHelpers.Dynamic.FixedLengthClassBuilder(GetType(D).Name.Trim)
            With loDetailConstructor
                For Each loDetailInfo In poDetailParameterFields
                    With .AddField(loDetailInfo.FieldName, loDetailInfo.FieldLength, loDetailInfo.FieldType)
                        .TrimMode = FileHelpers.TrimMode.Both
                    End With
                Next
                'Nested FixedLength is not respecting FieldAlignment so need to set FixedMode Type
                .FixedMode = FileHelpers.FixedMode.AllowVariableLength

                .IgnoreEmptyLines = True
            End With


            ' The selector text is trimmed, so leading or trailing spaces in pcSelector take no
            ' part in the match.
            loMasterDetailEngine = New FileHelpers.MasterDetail.MasterDetailEngine(loHeaderConstructor.CreateRecordClass(),
                                                                                   loDetailConstructor.CreateRecordClass(),
                                                                                   loSelectionMode, pcSelector.Trim())

            ' Only log mode changes the engine's error handling. Otherwise the first bad line ends
            ' the read and reaches the Catch.
            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loMasterDetailEngine.ErrorManager.ErrorMode = FileHelpers.ErrorMode.SaveAndContinue
            End If

            ' Returns one MasterDetails per header line, each holding that header's record and the
            ' records of its detail lines.
            Dim lHdDt() As FileHelpers.MasterDetail.MasterDetails = loMasterDetailEngine.ReadFile(pcFileName)

            ' Saving comes after the read so that the file receives every error gathered during
            ' it.
            If (peErrorMode = R_ErrorMode.LogErrorAndContinue) Then
                loMasterDetailEngine.ErrorManager.SaveErrors(pcErrorFile)
            End If

            ' Each MasterDetails becomes one entry: the master record copied into a new H as the
            ' key, and its detail records copied into new D objects as the value. Keys are new
            ' objects, so two headers with the same content collide only if H defines its own
            ' equality. In that case ToDictionary throws and the error goes to loEx.
            loResult = (From loList In lHdDt
                        Select loList).ToDictionary(Of H, List(Of D)) _
                            (Function(loInfo As FileHelpers.MasterDetail.MasterDetails) _ConvertFileDTOObject(Of H)(loInfo.Master),
                             Function(loInfo As FileHelpers.MasterDetail.MasterDetails) _ConvertFileDTOCollection(Of D)(loInfo.Details).ToList())

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Only the local references are cleared here; nothing is disposed.
            If loHeaderConstructor IsNot Nothing Then loHeaderConstructor = Nothing
            If loDetailConstructor IsNot Nothing Then loDetailConstructor = Nothing
            If loMasterDetailEngine IsNot Nothing Then loMasterDetailEngine = Nothing
        End Try

        ' The collected failures are checked only here, after cleanup. Below this point the
        ' dictionary built in the Try is returned.
        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    'Assume maximum two records - H and D
    Public Shared Function R_ReadHdDtFile(Of H, D)(pcFileName As String, poHeaderParameterFields As List(Of R_DelimiterFieldParameter), poDetailParameterFields As List(Of R_DelimiterFieldParameter), _
                                                Optional pcDelimiter As String = ",", Optional plIsDoubleQuotedString As Boolean = False, _
                                                Optional peSelectorMode As R_SelectorMode = R_SelectorMode.MasterIfBegins, Optional pcSelector As String = "@", _
                                                Optional pcErrorFile As String = "", Optional peErrorMode As R_ErrorMode = R_ErrorMode.ThrowException) As Dictionary(Of H, List(Of D))

        ' Delimited counterpart of the fixed-length header/detail reader, with the same checks,
        ' selector mapping and conversion. Values are split on pcDelimiter instead of being cut by
        ' width, and string fields may be quoted.
        Dim loEx As New R_Exception
        Dim loResult As New Dictionary(Of H, List(Of D))

        Dim loSelectionMode As FileHelpers.MasterDetail.CommonSelector = FileHelpers.MasterDetail.CommonSelector.MasterIfBegins
        Dim loMasterDetailEngine As FileHelpers.MasterDetail.MasterDetailEngine = Nothing
        Dim loHeaderConstructor As FileHelpers.Dynamic.DelimitedClassBuilder = Nothing
        Dim loDetailConstructor As FileHelpers.Dynamic.DelimitedClassBuilder = Nothing

        Try
            If peErrorMode = R_ErrorMode.LogErrorAndContinue AndAlso String.IsNullOrWhiteSpace(pcErrorFile) = True Then
                Throw New Exception("Please set ErrorFile")
            End If
            If System.IO.File.Exists(pcFileName) = False Then
                Throw New Exception("Please set File Name")
            End If

            pcFileName = pcFileName.Trim()
            pcErrorFile = pcErrorFile.Trim()

            ' A null, empty or whitespace-only delimiter falls back to a comma. In this method the
            ' delimiter is not trimmed.
            If String.IsNullOrWhiteSpace(pcDelimiter) Then pcDelimiter = ","

            Select Case peSelectorMode
                Case R_SelectorMode.MasterIfBegins
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfBegins
                Case R_SelectorMode.MasterIfContains
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfContains
                Case R_SelectorMode.MasterIfEnclosed
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfEnclosed
                Case R_SelectorMode.MasterIfEnds
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfEnds
            End Select

            ' Order sets column position: the field with the lowest Order takes the first
            ' delimited value on the line.
            poHeaderParameterFields = (From loInfo In poHeaderParameterFields
                                       Order By loInfo.Order
                                       Select loInfo).ToList()

            'Here is where we actually get FileHelpers to parse things.
            loHeaderConstructor = New FileHelpers.Dynamic.DelimitedClassBuilder(GetType(H).Name.Trim, pcDelimiter)
            With loHeaderConstructor
                For Each loHeaderInfo In poHeaderParameterFields
                    ' No length is given, because a delimited field takes whatever text lies
                    ' between two delimiters.
                    With .AddField(loHeaderInfo.FieldName, loHeaderInfo.FieldType)
                        .TrimMode = FileHelpers.TrimMode.Both
                    End With

                    ' Quoting applies only to fields whose type name is String, either for all
                    ' such fields through plIsDoubleQuotedString or for one field through
                    ' IsFieldQuoted. IsFieldQuoted on an Int32 field has no effect. LastField is
                    ' the field just added in this loop.
                    If (plIsDoubleQuotedString OrElse loHeaderInfo.IsFieldQuoted) AndAlso loHeaderInfo.FieldType.Name.Trim.Equals(GetType(String).Name.Trim) Then
                        .LastField.FieldQuoted = True
                    End If
                Next

                .IgnoreEmptyLines = True
            End With

            poDetailParameterFields = (From loInfo In poDetailParameterFields
                                       Order By loInfo.Order
                                       Select loInfo).ToList()
            'Here is where we actually get FileHelpers to parse things.
            loDetailConstructor = New FileHelpers.Dynamic.DelimitedClassBuilder(GetType(D).Name.Trim, pcDelimiter)
            With loDetailConstructor
                For Each loDetailInfo In poDetailParameterFields
                    With .AddField(loDetailInfo.FieldName, loDetailInfo.FieldType)
                        .TrimMode = FileHelpers.TrimMode.Both
                    End With

                    If (plIsDoubleQuotedString OrElse loDetailInfo.IsFieldQuoted) AndAlso loDetailInfo.FieldType.Name.Trim.Equals(GetType(String).Name.Trim) Then
                        .LastField.FieldQuoted = True
                    End If
                Next

                .IgnoreEmptyLines = True
            End With

            ' Both record classes are generated here, after all their fields are added.
            loMasterDetailEngine = New FileHelpers.MasterDetail.MasterDetailEngine(loHeaderConstructor.CreateRecordClass(),
                                                                                   loDetailConstructor.CreateRecordClass(),
                                                                                   loSelectionMode, pcSelector.Trim())

            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loMasterDetailEngine.ErrorManager.ErrorMode = FileHelpers.ErrorMode.SaveAndContinue
            End If

            ' In log mode, bad lines are saved in the engine's error manager instead of stopping
            ' the read.
            Dim lHdDt() As FileHelpers.MasterDetail.MasterDetails = loMasterDetailEngine.ReadFile(pcFileName)

            If (peErrorMode = R_ErrorMode.LogErrorAndContinue) Then
                loMasterDetailEngine.ErrorManager.SaveErrors(pcErrorFile)
            End If

            ' Same conversion as in the fixed-length reader, through the same two helpers, so H
            ' and D property names must match the builder field names here too.
            loResult = (From loList In lHdDt
                        Select loList).ToDictionary(Of H, List(Of D)) _
                            (Function(loInfo As FileHelpers.MasterDetail.MasterDetails) _ConvertFileDTOObject(Of H)(loInfo.Master),
                             Function(loInfo As FileHelpers.MasterDetail.MasterDetails) _ConvertFileDTOCollection(Of D)(loInfo.Details).ToList())

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loHeaderConstructor IsNot Nothing Then loHeaderConstructor = Nothing
            If loDetailConstructor IsNot Nothing Then loDetailConstructor = Nothing
            If loMasterDetailEngine IsNot Nothing Then loMasterDetailEngine = Nothing
        End Try

        ' Reached after the Finally, so the locals are cleared before any collected failure is
        ' checked.
        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function
#End Region

#Region "Text to Collection via FileHelpers"
    Public Shared Function R_ReadFromFile(Of E)(pcFileName As String, poFixedLengthFields As List(Of R_FixedLengthFieldParameter), _
                                                Optional pnIgnoreFirstLines As Integer = 1, Optional pnMaxRecord As Integer = 0, _
                                                Optional pcErrorFile As String = "", Optional peErrorMode As R_ErrorMode = R_ErrorMode.ThrowException) As Collections.Generic.List(Of E)
        ' Reads a file with one record layout into a list of E by way of a DataTable: FileHelpers
        ' fills the table through the generated record class, and R_Utility.R_ConvertTo builds the
        ' list from the table. llResult stays Nothing when any step before that call throws.
        Dim loEx As New R_Exception
        Dim loConstructor As FileHelpers.Dynamic.FixedLengthClassBuilder = Nothing
        Dim loEngine As FileHelpers.FileHelperEngine = Nothing
        Dim loDT As DataTable = Nothing
        Dim llResult As Collections.Generic.List(Of E) = Nothing

        Try

            If peErrorMode = R_ErrorMode.LogErrorAndContinue AndAlso String.IsNullOrWhiteSpace(pcErrorFile) = True Then
                Throw New Exception("Please set ErrorFile")
            End If
            If System.IO.File.Exists(pcFileName) = False Then
                Throw New Exception("Please set File Name")
            End If

            pcFileName = pcFileName.Trim()
            pcErrorFile = pcErrorFile.Trim()

            ' Ordering decides where each field is cut from the line, as in the header/detail
            ' reader.
            poFixedLengthFields = (From loInfo In poFixedLengthFields
                                   Order By loInfo.Order
                                   Select loInfo).ToList()

            ' The generated class takes E's type name.
            loConstructor = New FileHelpers.Dynamic.FixedLengthClassBuilder(GetType(E).Name.Trim)
            With loConstructor
                For Each loInfo In poFixedLengthFields
                    With .AddField(loInfo.FieldName, loInfo.FieldLength, loInfo.FieldType)
                        .TrimMode = FileHelpers.TrimMode.Both
                    End With
                Next

                ' The default of 1 skips one line at the top of the file. Zero or a negative value
                ' leaves the setting unchanged, so every line is treated as data.
                If pnIgnoreFirstLines > 0 Then
                    .IgnoreFirstLines = pnIgnoreFirstLines
                End If

                ' Lines shorter or longer than the sum of the field widths are accepted instead of
                ' being rejected.
                .FixedMode = FileHelpers.FixedMode.AllowVariableLength

                .IgnoreEmptyLines = True
            End With
            ' The engine is non-generic because the record type exists only at run time.
            loEngine = New FileHelpers.FileHelperEngine(loConstructor.CreateRecordClass())

            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loEngine.ErrorManager.ErrorMode = FileHelpers.ErrorMode.SaveAndContinue
            End If

            ' Example: pnMaxRecord 100 stops after 100 records, while the default 0 or any
            ' negative value reads the whole file.
            If pnMaxRecord > 0 Then
                loDT = DirectCast(loEngine.ReadFileAsDT(pcFileName, pnMaxRecord), DataTable)
            Else
                loDT = DirectCast(loEngine.ReadFileAsDT(pcFileName), DataTable)
            End If

            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loEngine.ErrorManager.SaveErrors(pcErrorFile)
            End If

            ' The table's columns follow the generated record's fields, so the parameter
            ' FieldNames are what R_ConvertTo has to match against E.
            llResult = R_Utility.R_ConvertTo(Of E)(loDT)

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConstructor IsNot Nothing Then loConstructor = Nothing
            If loEngine IsNot Nothing Then loEngine = Nothing
            ' The table is disposed in the Finally block whether or not the conversion ran.
            If loDT IsNot Nothing Then
                loDT.Dispose()
                loDT = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

        Return llResult
    End Function


    Public Shared Function R_ReadFromFile(Of E)(pcFileName As String, poDelimiteFields As List(Of R_DelimiterFieldParameter), _
                                                Optional pcDelimiter As String = ",", Optional plIsDoubleQuotedString As Boolean = False, _
                                                Optional pnIgnoreFirstLines As Integer = 1, Optional pnMaxRecord As Integer = 0, _
                                                Optional pcErrorFile As String = "", Optional peErrorMode As R_ErrorMode = R_ErrorMode.ThrowException) As Collections.Generic.List(Of E)
        ' Delimited form of the single-layout reader, with the same header skip, record limit and
        ' DataTable conversion.
        Dim loEx As New R_Exception
        Dim loConstructor As FileHelpers.Dynamic.DelimitedClassBuilder = Nothing
        Dim loEngine As FileHelpers.FileHelperEngine = Nothing
        Dim loDT As DataTable = Nothing
        Dim llResult As Collections.Generic.List(Of E) = Nothing

        Try

            If peErrorMode = R_ErrorMode.LogErrorAndContinue AndAlso String.IsNullOrWhiteSpace(pcErrorFile) = True Then
                Throw New Exception("Please set ErrorFile")
            End If
            If System.IO.File.Exists(pcFileName) = False Then
                Throw New Exception("Please set File Name")
            End If

            ' The comma fallback runs before trimming, so a null delimiter never reaches Trim.
            If String.IsNullOrWhiteSpace(pcDelimiter) Then pcDelimiter = ","

            pcFileName = pcFileName.Trim()
            pcErrorFile = pcErrorFile.Trim()
            ' In this reader the delimiter is trimmed, so " ; " becomes ";".
            pcDelimiter = pcDelimiter.Trim()

            poDelimiteFields = (From loInfo In poDelimiteFields
                                Order By loInfo.Order
                                Select loInfo).ToList()

            loConstructor = New FileHelpers.Dynamic.DelimitedClassBuilder(GetType(E).Name.Trim(), pcDelimiter)
            With loConstructor
                For Each loInfo In poDelimiteFields
                    With .AddField(loInfo.FieldName, loInfo.FieldType)
                        .TrimMode = FileHelpers.TrimMode.Both
                    End With

                    ' Same quoting rule as in the header/detail reader: only String-typed fields
                    ' are quoted, either all of them or those with IsFieldQuoted.
                    If (plIsDoubleQuotedString OrElse loInfo.IsFieldQuoted) AndAlso loInfo.FieldType.Name.Trim.Equals(GetType(String).Name.Trim) Then
                        .LastField.FieldQuoted = True
                    End If
                Next
                ' Skips header lines exactly as the fixed-length reader does.
                If pnIgnoreFirstLines > 0 Then
                    .IgnoreFirstLines = pnIgnoreFirstLines
                End If

                .IgnoreEmptyLines = True
            End With
            loEngine = New FileHelpers.FileHelperEngine(loConstructor.CreateRecordClass())

            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loEngine.ErrorManager.ErrorMode = FileHelpers.ErrorMode.SaveAndContinue
            End If

            ' Same record limit rule: only a positive pnMaxRecord caps the read.
            If pnMaxRecord > 0 Then
                loDT = DirectCast(loEngine.ReadFileAsDT(pcFileName, pnMaxRecord), DataTable)
            Else
                loDT = DirectCast(loEngine.ReadFileAsDT(pcFileName), DataTable)
            End If

            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loEngine.ErrorManager.SaveErrors(pcErrorFile)
            End If

            ' Column names come from the builder field names, as in the fixed-length reader.
            llResult = R_Utility.R_ConvertTo(Of E)(loDT)

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConstructor IsNot Nothing Then loConstructor = Nothing
            If loEngine IsNot Nothing Then loEngine = Nothing
            If loDT IsNot Nothing Then
                loDT.Dispose()
                loDT = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

        Return llResult
    End Function
#End Region
#End Region

#Region "DTO to Text"
#Region "Dictionary to Text via FileHelpers"
    Public Shared Sub R_WriteHdDtFile(Of H, D)(poList As Dictionary(Of H, List(Of D)), pcFileName As String, poHeaderParameterFields As List(Of R_FixedLengthFieldParameter), poDetailParameterFields As List(Of R_FixedLengthFieldParameter), _
                                                Optional peSelectorMode As R_SelectorMode = R_SelectorMode.MasterIfBegins, Optional pcSelector As String = "@", _
                                                Optional pcErrorFile As String = "", Optional peErrorMode As R_ErrorMode = R_ErrorMode.ThrowException)
        ' Writes a header/detail dictionary as a master/detail fixed-length file. For each entry,
        ' in the order the dictionary enumerates them, one header line is written followed by that
        ' entry's detail lines. The record layout is built the same way as in the fixed-length
        ' reader.
        Dim loEx As New R_Exception
        Dim loHdDt() As FileHelpers.MasterDetail.MasterDetails
        Dim loSelectionMode As FileHelpers.MasterDetail.CommonSelector = FileHelpers.MasterDetail.CommonSelector.MasterIfBegins
        Dim loMasterDetailEngine As FileHelpers.MasterDetail.MasterDetailEngine = Nothing
        Dim loHeaderConstructor As FileHelpers.Dynamic.FixedLengthClassBuilder = Nothing
        Dim loDetailConstructor As FileHelpers.Dynamic.FixedLengthClassBuilder = Nothing

        Try
            If peErrorMode = R_ErrorMode.LogErrorAndContinue AndAlso String.IsNullOrWhiteSpace(pcErrorFile) = True Then
                Throw New Exception("Please set ErrorFile")
            End If
            ' Writers only require a non-blank name; the target does not have to exist.
            If String.IsNullOrWhiteSpace(pcFileName) Then
                Throw New Exception("Please set File Name")
            End If
            ' Any existing file at the path is deleted before anything else is built, so if a
            ' later step fails, the previous contents are already gone.
            If System.IO.File.Exists(pcFileName) Then System.IO.File.Delete(pcFileName)

            pcFileName = pcFileName.Trim()
            pcErrorFile = pcErrorFile.Trim()

            ' Same mapping as in the readers. The selector matters when the file is read back,
            ' since writing puts each record on its own line.
            Select Case peSelectorMode
                Case R_SelectorMode.MasterIfBegins
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfBegins
                Case R_SelectorMode.MasterIfContains
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfContains
                Case R_SelectorMode.MasterIfEnclosed
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfEnclosed
                Case R_SelectorMode.MasterIfEnds
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfEnds
            End Select

            poHeaderParameterFields = (From loInfo In poHeaderParameterFields
                                       Order By loInfo.Order
                                       Select loInfo).ToList()

            'Here is where we actually get FileHelpers to parse things.
            loHeaderConstructor = New FileHelpers.Dynamic.FixedLengthClassBuilder(GetType(H).Name.Trim)
            With loHeaderConstructor
                For Each loHeaderInfo In poHeaderParameterFields
                    With .AddField(loHeaderInfo.FieldName, loHeaderInfo.FieldLength, loHeaderInfo.FieldType)
                        .TrimMode = FileHelpers.TrimMode.Both
                    End With
                Next
                'Nested FixedLength is not respecting FieldAlignment so need to set FixedMode Type
                .FixedMode = FileHelpers.FixedMode.AllowVariableLength

                .IgnoreEmptyLines = True
            End With

            poDetailParameterFields = (From loInfo In poDetailParameterFields
                                       Order By loInfo.Order
                                       Select loInfo).ToList()

            loDetailConstructor = New FileHelpers.Dynamic.FixedLengthClassBuilder(GetType(D).Name.Trim)
            With loDetailConstructor
                For Each loDetailInfo In poDetailParameterFields
                    With .AddField(loDetailInfo.FieldName, loDetailInfo.FieldLength, loDetailInfo.FieldType)
                        .TrimMode = FileHelpers.TrimMode.Both
                    End With
                Next
                'Nested FixedLength is not respecting FieldAlignment so need to set FixedMode Type
                .FixedMode = FileHelpers.FixedMode.AllowVariableLength

                .IgnoreEmptyLines = True
            End With

            ' The generated types are kept in locals because the conversion below has to create
            ' instances of exactly these classes.
            Dim loHeaderRecordType As Type = loHeaderConstructor.CreateRecordClass()
            Dim loDetailRecordType As Type = loDetailConstructor.CreateRecordClass()
            loMasterDetailEngine = New FileHelpers.MasterDetail.MasterDetailEngine(loHeaderRecordType, loDetailRecordType, loSelectionMode, pcSelector.Trim())

            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loMasterDetailEngine.ErrorManager.ErrorMode = FileHelpers.ErrorMode.SaveAndContinue
            End If

            ' Creates the zero-byte file in the current directory when it is missing. Later calls
            ' reuse it.
            If System.IO.File.Exists(_EMPTY_TEXT) = False Then
                Dim loSw As System.IO.StreamWriter = System.IO.File.CreateText(_EMPTY_TEXT)
                loSw.Close()
            End If

            ' Reading the empty file gives no records, and the next statement replaces this
            ' result.
            loHdDt = loMasterDetailEngine.ReadFile(_EMPTY_TEXT)

            ' Each entry becomes one MasterDetails: the key is copied into a header record, and
            ' the list is copied into an array of detail records, both matched by property name to
            ' field name. Example: an entry with key H1 and two D objects writes one header line
            ' and then two detail lines.
            loHdDt = (From loInfo In poList
                      Select New FileHelpers.MasterDetail.MasterDetails(_ConvertObject(Of H)(loInfo.Key, loHeaderRecordType),
                                                                        _ConvertCollection(Of D)(loInfo.Value, loDetailRecordType).ToArray())).ToArray()


            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loMasterDetailEngine.ErrorManager.ErrorMode = FileHelpers.ErrorMode.SaveAndContinue
            End If

            ' Writes the MasterDetails in array order to pcFileName.
            loMasterDetailEngine.WriteFile(pcFileName, loHdDt)


            ' Saved after the write, so every error gathered while formatting the records reaches
            ' the file.
            If (peErrorMode = R_ErrorMode.LogErrorAndContinue) Then
                loMasterDetailEngine.ErrorManager.SaveErrors(pcErrorFile)
            End If

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loHeaderConstructor IsNot Nothing Then loHeaderConstructor = Nothing
            If loDetailConstructor IsNot Nothing Then loDetailConstructor = Nothing
            If loMasterDetailEngine IsNot Nothing Then loMasterDetailEngine = Nothing
        End Try

        ' The only point where failures collected in this Sub are checked.
        loEx.ThrowExceptionIfErrors()
    End Sub


    Public Shared Sub R_WriteHdDtFile(Of H, D)(poList As Dictionary(Of H, List(Of D)), pcFileName As String, poHeaderParameterFields As List(Of R_DelimiterFieldParameter), poDetailParameterFields As List(Of R_DelimiterFieldParameter), _
                                                Optional pcDelimiter As String = ",", Optional plIsDoubleQuotedString As Boolean = False, _
                                                Optional peSelectorMode As R_SelectorMode = R_SelectorMode.MasterIfBegins, Optional pcSelector As String = "@", _
                                                Optional pcErrorFile As String = "", Optional peErrorMode As R_ErrorMode = R_ErrorMode.ThrowException)
        ' Delimited counterpart of the header/detail writer. Here pcDelimiter goes to both
        ' builders as given, with no comma fallback.
        Dim loEx As New R_Exception
        Dim loHdDt() As FileHelpers.MasterDetail.MasterDetails
        Dim loSelectionMode As FileHelpers.MasterDetail.CommonSelector = FileHelpers.MasterDetail.CommonSelector.MasterIfBegins
        Dim loMasterDetailEngine As FileHelpers.MasterDetail.MasterDetailEngine = Nothing
        Dim loHeaderConstructor As FileHelpers.Dynamic.DelimitedClassBuilder = Nothing
        Dim loDetailConstructor As FileHelpers.Dynamic.DelimitedClassBuilder = Nothing

        Try
            If peErrorMode = R_ErrorMode.LogErrorAndContinue AndAlso String.IsNullOrWhiteSpace(pcErrorFile) = True Then
                Throw New Exception("Please set ErrorFile")
            End If
            If String.IsNullOrWhiteSpace(pcFileName) Then
                Throw New Exception("Please set File Name")
            End If
            ' The old output is removed first, as in the fixed-length writer.
            If System.IO.File.Exists(pcFileName) Then System.IO.File.Delete(pcFileName)


            pcFileName = pcFileName.Trim()
            pcErrorFile = pcErrorFile.Trim()

            Select Case peSelectorMode
                Case R_SelectorMode.MasterIfBegins
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfBegins
                Case R_SelectorMode.MasterIfContains
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfContains
                Case R_SelectorMode.MasterIfEnclosed
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfEnclosed
                Case R_SelectorMode.MasterIfEnds
                    loSelectionMode = FileHelpers.MasterDetail.CommonSelector.MasterIfEnds
            End Select

            poHeaderParameterFields = (From loInfo In poHeaderParameterFields
                                       Order By loInfo.Order
                                       Select loInfo).ToList()

            'Here is where we actually get FileHelpers to parse things.
            loHeaderConstructor = New FileHelpers.Dynamic.DelimitedClassBuilder(GetType(H).Name.Trim, pcDelimiter)
            With loHeaderConstructor
                For Each loHeaderInfo In poHeaderParameterFields
                    With .AddField(loHeaderInfo.FieldName, loHeaderInfo.FieldType)
                        .TrimMode = FileHelpers.TrimMode.Both
                    End With

                    ' String-typed fields marked by either flag are written inside quotes; other
                    ' types are written plain.
                    If (plIsDoubleQuotedString OrElse loHeaderInfo.IsFieldQuoted) AndAlso loHeaderInfo.FieldType.Name.Trim.Equals(GetType(String).Name.Trim) Then
                        .LastField.FieldQuoted = True
                    End If
                Next

                .IgnoreEmptyLines = True
            End With

            poDetailParameterFields = (From loInfo In poDetailParameterFields
                                       Order By loInfo.Order
                                       Select loInfo).ToList()
            'Here is where we actually get FileHelpers to parse things.
            loDetailConstructor = New FileHelpers.Dynamic.DelimitedClassBuilder(GetType(D).Name.Trim, pcDelimiter)
            With loDetailConstructor
                For Each loDetailInfo In poDetailParameterFields
                    With .AddField(loDetailInfo.FieldName, loDetailInfo.FieldType)
                        .TrimMode = FileHelpers.TrimMode.Both
                    End With

                    If (plIsDoubleQuotedString OrElse loDetailInfo.IsFieldQuoted) AndAlso loDetailInfo.FieldType.Name.Trim.Equals(GetType(String).Name.Trim) Then
                        .LastField.FieldQuoted = True
                    End If
                Next

                .IgnoreEmptyLines = True
            End With

            ' Both generated types are kept so that _ConvertObject and _ConvertCollection create
            ' instances of these exact classes.
            Dim loHeaderRecordType As Type = loHeaderConstructor.CreateRecordClass()
            Dim loDetailRecordType As Type = loDetailConstructor.CreateRecordClass()
            loMasterDetailEngine = New FileHelpers.MasterDetail.MasterDetailEngine(loHeaderRecordType, loDetailRecordType, loSelectionMode, pcSelector.Trim())

            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loMasterDetailEngine.ErrorManager.ErrorMode = FileHelpers.ErrorMode.SaveAndContinue
            End If

            If System.IO.File.Exists(_EMPTY_TEXT) = False Then
                Dim loSw As System.IO.StreamWriter = System.IO.File.CreateText(_EMPTY_TEXT)
                loSw.Close()
            End If

            ' An empty read, replaced by the records built from poList on the next statement.
            loHdDt = loMasterDetailEngine.ReadFile(_EMPTY_TEXT)

            ' Keys become header records and lists become detail record arrays, matched by name
            ' exactly as in the fixed-length writer.
            loHdDt = (From loInfo In poList
                      Select New FileHelpers.MasterDetail.MasterDetails(_ConvertObject(Of H)(loInfo.Key, loHeaderRecordType),
                                                                        _ConvertCollection(Of D)(loInfo.Value, loDetailRecordType).ToArray())).ToArray()


            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loMasterDetailEngine.ErrorManager.ErrorMode = FileHelpers.ErrorMode.SaveAndContinue
            End If

            ' Writes every entry, each header line followed by its detail lines, using the
            ' delimiter given to the builders.
            loMasterDetailEngine.WriteFile(pcFileName, loHdDt)


            If (peErrorMode = R_ErrorMode.LogErrorAndContinue) Then
                loMasterDetailEngine.ErrorManager.SaveErrors(pcErrorFile)
            End If

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loHeaderConstructor IsNot Nothing Then loHeaderConstructor = Nothing
            If loDetailConstructor IsNot Nothing Then loDetailConstructor = Nothing
            If loMasterDetailEngine IsNot Nothing Then loMasterDetailEngine = Nothing
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

#End Region


#Region "Data Table to Text via FileHelpers"
    Public Shared Sub R_WriteToFile(poTable As System.Data.DataTable, pcFileName As String, poFixedLengthFields As List(Of R_FixedLengthFieldParameter), _
                                    Optional plWithHeader As Boolean = False, Optional pcErrorFile As String = "", Optional peErrorMode As R_ErrorMode = R_ErrorMode.ThrowException)
        ' Writes DataTable rows as fixed-length lines, optionally preceded by a header line built
        ' from the field names. Each row reaches the output through _ConvertCollection, which
        ' matches column names to field names.
        Dim loEx As New R_Exception
        Dim loConstructor As FileHelpers.Dynamic.FixedLengthClassBuilder = Nothing
        Dim loEngine As FileHelpers.FileHelperEngine = Nothing
        Dim llSourceList As Collections.Generic.IList(Of Object)
        Dim lcHeader As New System.Text.StringBuilder
        Dim lnTempLength As Integer = 0

        Try

            If peErrorMode = R_ErrorMode.LogErrorAndContinue AndAlso String.IsNullOrWhiteSpace(pcErrorFile) = True Then
                Throw New Exception("Please set ErrorFile")
            End If
            If String.IsNullOrWhiteSpace(pcFileName) Then
                Throw New Exception("Please set File Name")
            End If
            ' An existing output file is deleted before the layout is built.
            If System.IO.File.Exists(pcFileName) Then System.IO.File.Delete(pcFileName)

            pcFileName = pcFileName.Trim()
            pcErrorFile = pcErrorFile.Trim()


            poFixedLengthFields = (From loInfo In poFixedLengthFields
                                   Order By loInfo.Order
                                   Select loInfo).ToList()

            ' The generated class is named after poTable.TableName.
            loConstructor = New FileHelpers.Dynamic.FixedLengthClassBuilder(poTable.TableName.Trim)


            With loConstructor
                For Each loInfo In poFixedLengthFields
                    With .AddField(loInfo.FieldName, loInfo.FieldLength, loInfo.FieldType)
                        .TrimMode = FileHelpers.TrimMode.Both
                    End With
                    ' The header is assembled in the same loop as the fields, so header columns
                    ' line up with the sorted field widths.
                    If plWithHeader Then
                        ' Takes the smaller of the name length and the field width, so Substring
                        ' never runs past either. PadLeft then right-aligns the name in the field
                        ' width. Example: "CustomerName" with width 8 gives "Customer", and "Qty"
                        ' with width 6 gives "   Qty".
                        lnTempLength = CType(IIf(loInfo.FieldName.Length < loInfo.FieldLength, loInfo.FieldName.Length, loInfo.FieldLength), Integer)
                        lcHeader.Append(loInfo.FieldName.Substring(0, lnTempLength).PadLeft(loInfo.FieldLength))
                    End If
                Next

                'Nested FixedLength is not respecting FieldAlignment so need to set FixedMode Type
                .FixedMode = FileHelpers.FixedMode.AllowVariableLength

                .IgnoreEmptyLines = True
            End With
            ' The engine is created over the generated class, because no compiled record type
            ' exists.
            loEngine = New FileHelpers.FileHelperEngine(loConstructor.CreateRecordClass())

            If System.IO.File.Exists(_EMPTY_TEXT) = False Then
                Dim loSw As System.IO.StreamWriter = System.IO.File.CreateText(_EMPTY_TEXT)
                loSw.Close()
            End If
            ' The code takes the element type of the array returned by this empty read as the
            ' record class that each row is turned into on the next line.
            llSourceList = loEngine.ReadFile(_EMPTY_TEXT)

            ' Values reach the output only through fields whose names equal column names, so each
            ' parameter FieldName must match a column in poTable. Unmatched fields are written
            ' with their defaults.
            llSourceList = _ConvertCollection(poTable, llSourceList.GetType.GetElementType)

            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loEngine.ErrorManager.ErrorMode = FileHelpers.ErrorMode.SaveAndContinue
            End If

            ' HeaderText is set only when requested, so without plWithHeader the file holds record
            ' lines only.
            If plWithHeader Then loEngine.HeaderText = lcHeader.ToString

            ' Writes the converted rows in table order.
            loEngine.WriteFile(pcFileName, llSourceList)

            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loEngine.ErrorManager.SaveErrors(pcErrorFile)
            End If

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConstructor IsNot Nothing Then loConstructor = Nothing
            If loEngine IsNot Nothing Then loEngine = Nothing
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Generic form of the fixed-length table writer. Values come from E's properties, matched by
    ''' name to the generated fields.
    ''' </summary>
    Public Shared Sub R_WriteToFile(Of E)(poList As Global.System.Collections.Generic.IList(Of E), pcFileName As String, poFixedLengthFields As List(Of R_FixedLengthFieldParameter), _
                                          Optional plWithHeader As Boolean = False, Optional pcErrorFile As String = "", Optional peErrorMode As R_ErrorMode = R_ErrorMode.ThrowException)
        Dim loEx As New R_Exception
        Dim loConstructor As FileHelpers.Dynamic.FixedLengthClassBuilder = Nothing
        Dim loEngine As FileHelpers.FileHelperEngine = Nothing
        Dim llSourceList As Collections.Generic.IList(Of Object)
        Dim lcHeader As New System.Text.StringBuilder
        Dim lnTempLength As Integer = 0

        Try

            If peErrorMode = R_ErrorMode.LogErrorAndContinue AndAlso String.IsNullOrWhiteSpace(pcErrorFile) = True Then
                Throw New Exception("Please set ErrorFile")
            End If
            If String.IsNullOrWhiteSpace(pcFileName) Then
                Throw New Exception("Please set File Name")
            End If
            ' The previous output is deleted first, as in the other writers.
            If System.IO.File.Exists(pcFileName) Then System.IO.File.Delete(pcFileName)

            pcFileName = pcFileName.Trim()
            pcErrorFile = pcErrorFile.Trim()


            poFixedLengthFields = (From loInfo In poFixedLengthFields
                                   Order By loInfo.Order
                                   Select loInfo).ToList()

            ' The generated class takes E's type name, and the field names must match E's property
            ' names.
            loConstructor = New FileHelpers.Dynamic.FixedLengthClassBuilder(GetType(E).Name.Trim)


            With loConstructor
                For Each loInfo In poFixedLengthFields
                    With .AddField(loInfo.FieldName, loInfo.FieldLength, loInfo.FieldType)
                        .TrimMode = FileHelpers.TrimMode.Both
                    End With
                    If plWithHeader Then
                        ' Same truncate-and-right-align rule as the DataTable writer: "Qty" in a
                        ' width of 6 becomes "   Qty".
                        lnTempLength = CType(IIf(loInfo.FieldName.Length < loInfo.FieldLength, loInfo.FieldName.Length, loInfo.FieldLength), Integer)
                        lcHeader.Append(loInfo.FieldName.Substring(0, lnTempLength).PadLeft(loInfo.FieldLength))
                    End If
                Next

                'Nested FixedLength is not respecting FieldAlignment so need to set FixedMode Type
                .FixedMode = FileHelpers.FixedMode.AllowVariableLength

                .IgnoreEmptyLines = True
            End With
            loEngine = New FileHelpers.FileHelperEngine(loConstructor.CreateRecordClass())

            If System.IO.File.Exists(_EMPTY_TEXT) = False Then
                Dim loSw As System.IO.StreamWriter = System.IO.File.CreateText(_EMPTY_TEXT)
                loSw.Close()
            End If
            ' This empty read gives the array whose element type is used as the record class
            ' below.
            llSourceList = loEngine.ReadFile(_EMPTY_TEXT)

            ' Only properties that TypeDescriptor reports for E are read, each into the field of
            ' the same name.
            llSourceList = _ConvertCollection(Of E)(poList, llSourceList.GetType.GetElementType)

            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loEngine.ErrorManager.ErrorMode = FileHelpers.ErrorMode.SaveAndContinue
            End If

            ' HeaderText is only set when plWithHeader is True.
            If plWithHeader Then loEngine.HeaderText = lcHeader.ToString

            loEngine.WriteFile(pcFileName, llSourceList)

            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loEngine.ErrorManager.SaveErrors(pcErrorFile)
            End If

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConstructor IsNot Nothing Then loConstructor = Nothing
            If loEngine IsNot Nothing Then loEngine = Nothing
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub


    ''' <summary>
    ''' Writes DataTable rows as delimited lines, optionally preceded by a header line made of the
    ''' trimmed field names joined by the delimiter.
    ''' </summary>
    Public Shared Sub R_WriteToFile(poTable As System.Data.DataTable, pcFileName As String, poDelimiteFields As List(Of R_DelimiterFieldParameter), _
                                    Optional pcDelimiter As String = ",", Optional plIsDoubleQuotedString As Boolean = False, _
                                    Optional plWithHeader As Boolean = False, Optional pcErrorFile As String = "", Optional peErrorMode As R_ErrorMode = R_ErrorMode.ThrowException)
        Dim loEx As New R_Exception
        Dim loConstructor As FileHelpers.Dynamic.DelimitedClassBuilder = Nothing
        Dim loEngine As FileHelpers.FileHelperEngine = Nothing
        Dim llSourceList As Collections.Generic.IList(Of Object)
        Dim lcHeader As New System.Text.StringBuilder

        Try

            If peErrorMode = R_ErrorMode.LogErrorAndContinue AndAlso String.IsNullOrWhiteSpace(pcErrorFile) = True Then
                Throw New Exception("Please set ErrorFile")
            End If
            ' The comma fallback runs before the file-name check and before the builder is
            ' created.
            If String.IsNullOrWhiteSpace(pcDelimiter) Then pcDelimiter = ","
            If String.IsNullOrWhiteSpace(pcFileName) Then
                Throw New Exception("Please set File Name")
            End If
            If System.IO.File.Exists(pcFileName) Then System.IO.File.Delete(pcFileName)

            pcFileName = pcFileName.Trim()
            pcErrorFile = pcErrorFile.Trim()

            poDelimiteFields = (From loInfo In poDelimiteFields
                                Order By loInfo.Order
                                Select loInfo).ToList()

            ' The generated class is named after poTable.TableName.
            loConstructor = New FileHelpers.Dynamic.DelimitedClassBuilder(poTable.TableName.Trim, pcDelimiter)


            With loConstructor
                For Each loInfo In poDelimiteFields
                    With .AddField(loInfo.FieldName, loInfo.FieldType)
                        .TrimMode = FileHelpers.TrimMode.Both
                    End With
                    ' String fields are quoted when plIsDoubleQuotedString is set or the field has
                    ' IsFieldQuoted; other types are never quoted.
                    If (plIsDoubleQuotedString OrElse loInfo.IsFieldQuoted) AndAlso loInfo.FieldType.Name.Trim.Equals(GetType(String).Name.Trim) Then
                        .LastField.FieldQuoted = True
                    End If

                    If plWithHeader Then
                        ' The separator goes before every name except the first. When the
                        ' delimiter is the two-character text "\t" (in either case), a real tab is
                        ' used in the header instead. Example: fields A, B and C with "|" give
                        ' "A|B|C".
                        If lcHeader.Length > 0 Then lcHeader.Append(IIf(pcDelimiter.Equals("\t", StringComparison.InvariantCultureIgnoreCase), vbTab, pcDelimiter))
                        lcHeader.Append(loInfo.FieldName.Trim())
                    End If

                Next

                ' Blank lines are skipped; this setting does not affect the header text set below.
                .IgnoreEmptyLines = True
            End With
            loEngine = New FileHelpers.FileHelperEngine(loConstructor.CreateRecordClass())

            If System.IO.File.Exists(_EMPTY_TEXT) = False Then
                Dim loSw As System.IO.StreamWriter = System.IO.File.CreateText(_EMPTY_TEXT)
                loSw.Close()
            End If
            ' Supplies the typed empty array whose element type names the record class to build.
            llSourceList = loEngine.ReadFile(_EMPTY_TEXT)
            ' Rows are copied by column name into fields; columns with no matching field are
            ' dropped from the output.
            llSourceList = _ConvertCollection(poTable, llSourceList.GetType.GetElementType)

            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loEngine.ErrorManager.ErrorMode = FileHelpers.ErrorMode.SaveAndContinue
            End If

            ' The joined header is applied only when it was requested.
            If plWithHeader Then loEngine.HeaderText = lcHeader.ToString

            loEngine.WriteFile(pcFileName, llSourceList)

            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loEngine.ErrorManager.SaveErrors(pcErrorFile)
            End If

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConstructor IsNot Nothing Then loConstructor = Nothing
            If loEngine IsNot Nothing Then loEngine = Nothing
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Generic form of the delimited writer. Values come from E's properties, and the header and
    ''' quoting follow the same rules as the DataTable version.
    ''' </summary>
    Public Shared Sub R_WriteToFile(Of E)(poList As Global.System.Collections.Generic.IList(Of E), pcFileName As String, poDelimiteFields As List(Of R_DelimiterFieldParameter), _
                                    Optional pcDelimiter As String = ",", Optional plIsDoubleQuotedString As Boolean = False, _
                                    Optional plWithHeader As Boolean = False, Optional pcErrorFile As String = "", Optional peErrorMode As R_ErrorMode = R_ErrorMode.ThrowException)
        Dim loEx As New R_Exception
        Dim loConstructor As FileHelpers.Dynamic.DelimitedClassBuilder = Nothing
        Dim loEngine As FileHelpers.FileHelperEngine = Nothing
        Dim llSourceList As Collections.Generic.IList(Of Object)
        Dim lcHeader As New System.Text.StringBuilder

        Try

            If peErrorMode = R_ErrorMode.LogErrorAndContinue AndAlso String.IsNullOrWhiteSpace(pcErrorFile) = True Then
                Throw New Exception("Please set ErrorFile")
            End If
            ' Same comma fallback as the other delimited methods.
            If String.IsNullOrWhiteSpace(pcDelimiter) Then pcDelimiter = ","
            If String.IsNullOrWhiteSpace(pcFileName) Then
                Throw New Exception("Please set File Name")
            End If
            If System.IO.File.Exists(pcFileName) Then System.IO.File.Delete(pcFileName)

            pcFileName = pcFileName.Trim()
            pcErrorFile = pcErrorFile.Trim()

            poDelimiteFields = (From loInfo In poDelimiteFields
                                Order By loInfo.Order
                                Select loInfo).ToList()

            ' The generated class takes E's type name.
            loConstructor = New FileHelpers.Dynamic.DelimitedClassBuilder(GetType(E).Name.Trim, pcDelimiter)


            With loConstructor
                For Each loInfo In poDelimiteFields
                    With .AddField(loInfo.FieldName, loInfo.FieldType)
                        .TrimMode = FileHelpers.TrimMode.Both
                    End With
                    ' Only String-typed fields are quoted, either all of them or those marked with
                    ' IsFieldQuoted.
                    If (plIsDoubleQuotedString OrElse loInfo.IsFieldQuoted) AndAlso loInfo.FieldType.Name.Trim.Equals(GetType(String).Name.Trim) Then
                        .LastField.FieldQuoted = True
                    End If

                    If plWithHeader Then
                        ' Same header rule: the literal text "\t" becomes a real tab between
                        ' names, and any other delimiter is used as given.
                        If lcHeader.Length > 0 Then lcHeader.Append(IIf(pcDelimiter.Equals("\t", StringComparison.InvariantCultureIgnoreCase), vbTab, pcDelimiter))
                        lcHeader.Append(loInfo.FieldName.Trim())
                    End If

                Next

                .IgnoreEmptyLines = True
            End With
            loEngine = New FileHelpers.FileHelperEngine(loConstructor.CreateRecordClass())

            If System.IO.File.Exists(_EMPTY_TEXT) = False Then
                Dim loSw As System.IO.StreamWriter = System.IO.File.CreateText(_EMPTY_TEXT)
                loSw.Close()
            End If
            ' The element type of this empty result is the generated record class used on the next
            ' line.
            llSourceList = loEngine.ReadFile(_EMPTY_TEXT)
            ' Properties of E are copied into same-named record fields, and the records are
            ' written in list order.
            llSourceList = _ConvertCollection(Of E)(poList, llSourceList.GetType.GetElementType)

            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loEngine.ErrorManager.ErrorMode = FileHelpers.ErrorMode.SaveAndContinue
            End If

            ' The header is written only when plWithHeader is True.
            If plWithHeader Then loEngine.HeaderText = lcHeader.ToString

            ' The engine formats each record with the delimiter and quoting set on the builder.
            loEngine.WriteFile(pcFileName, llSourceList)

            If peErrorMode = R_ErrorMode.LogErrorAndContinue Then
                loEngine.ErrorManager.SaveErrors(pcErrorFile)
            End If

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConstructor IsNot Nothing Then loConstructor = Nothing
            If loEngine IsNot Nothing Then loEngine = Nothing
        End Try

        ' Checked only after the Finally block, as in every other method of the class.
        loEx.ThrowExceptionIfErrors()
    End Sub
#End Region
#End Region

End Class
End Namespace
