Imports System.IO
Imports System.Text.RegularExpressions
Imports ExcelDataReader

Namespace R_Common
    ''' <summary>
    ''' Reads worksheets of an .xls or .xlsx file into the prepared tables of a DataSet.
    ''' </summary>
    Public Class R_Excel

        ''' <summary>
        ''' Each table of poDataSet is filled from the sheet named in poSheets at the same place, or,
        ''' without poSheets, from the sheet named like the table. pcRange ("A1:H", "B2:E", "A:D";
        ''' blank for the whole sheet) limits the cells read. With plFirstRowIsHeader the range's
        ''' first row names the columns, and a cell goes to the table column of that name; without
        ''' it the cells go to the table columns in order. Columns the sheet lacks keep their
        ''' default value, and empty rows are skipped.
        ''' </summary>
        Public Shared Function R_ReadFromExcel(pcFileName As String, poDataSet As DataSet, poSheets As String(), pcRange As String, plFirstRowIsHeader As Boolean) As DataSet
            Dim loEx As New R_Exception
            Try
                Dim loRange As Match = Regex.Match(If(pcRange, "").Trim().ToUpper(), "^([A-Z]*)(\d*):?([A-Z]*)(\d*)$")
                If Not loRange.Success Then Throw New Exception("Invalid range " & pcRange)
                Dim lnFirstCol As Integer = _ColumnIndex(loRange.Groups(1).Value, 0)
                Dim lnFirstRow As Integer = If(loRange.Groups(2).Value = "", 0, CInt(loRange.Groups(2).Value) - 1)
                Dim lnLastCol As Integer = _ColumnIndex(loRange.Groups(3).Value, Integer.MaxValue)
                Dim lnLastRow As Integer = If(loRange.Groups(4).Value = "", Integer.MaxValue, CInt(loRange.Groups(4).Value) - 1)

                Using loStream As New FileStream(pcFileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite),
                      loReader As IExcelDataReader = ExcelReaderFactory.CreateReader(loStream)
                    For lnTable As Integer = 0 To poDataSet.Tables.Count - 1
                        Dim loTable As DataTable = poDataSet.Tables(lnTable)
                        Dim lcSheet As String = If(poSheets IsNot Nothing AndAlso lnTable < poSheets.Length, poSheets(lnTable), loTable.TableName)

                        loReader.Reset()
                        Do Until loReader.Name.Equals(lcSheet, StringComparison.InvariantCultureIgnoreCase)
                            If Not loReader.NextResult() Then Throw New Exception("Sheet " & lcSheet & " not found in " & pcFileName)
                        Loop

                        ' Cell index in the sheet -> table column.
                        Dim loColumns As New Dictionary(Of Integer, DataColumn)
                        Dim llHeaderDone As Boolean = Not plFirstRowIsHeader
                        If llHeaderDone Then
                            For i As Integer = 0 To loTable.Columns.Count - 1
                                loColumns(lnFirstCol + i) = loTable.Columns(i)
                            Next
                        End If

                        While loReader.Read()
                            If loReader.Depth < lnFirstRow Then Continue While
                            If loReader.Depth > lnLastRow Then Exit While
                            Dim lnLast As Integer = Math.Min(lnLastCol, loReader.FieldCount - 1)

                            If Not llHeaderDone Then
                                For i As Integer = lnFirstCol To lnLast
                                    Dim lcName As String = Convert.ToString(loReader.GetValue(i)).Trim()
                                    If lcName <> "" AndAlso loTable.Columns.Contains(lcName) Then loColumns(i) = loTable.Columns(lcName)
                                Next
                                llHeaderDone = True
                                Continue While
                            End If

                            Dim loRow As DataRow = loTable.NewRow()
                            Dim llEmpty As Boolean = True
                            For Each loColumn As KeyValuePair(Of Integer, DataColumn) In loColumns
                                If loColumn.Key > lnLast Then Continue For
                                Dim loValue As Object = loReader.GetValue(loColumn.Key)
                                If loValue Is Nothing OrElse loValue.ToString() = "" Then Continue For
                                loRow(loColumn.Value) = Convert.ChangeType(loValue, loColumn.Value.DataType)
                                llEmpty = False
                            Next
                            If Not llEmpty Then loTable.Rows.Add(loRow)
                        End While
                    Next
                End Using
            Catch ex As Exception
                loEx.Add(ex)
            End Try

            loEx.ThrowExceptionIfErrors()
            Return poDataSet
        End Function

        ''' <summary>
        ''' "A" is 0, "Z" 25, "AA" 26; blank gives pnDefault.
        ''' </summary>
        Private Shared Function _ColumnIndex(pcLetters As String, pnDefault As Integer) As Integer
            If pcLetters = "" Then Return pnDefault
            Return pcLetters.Aggregate(0, Function(n, c) n * 26 + AscW(c) - AscW("A"c) + 1) - 1
        End Function
    End Class
End Namespace
