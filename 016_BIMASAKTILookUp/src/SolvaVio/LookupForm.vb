' Shows a filterable lookup grid whose columns are built by reflection over a list DTO and whose
' rows come from a streaming service call. The master form raises R_Init_From_Master with a
' parameter object. Its sender flag selects the lookup, the columns are generated, and
' R_RefreshGrid with a request DTO raises R_ServiceGetListRecord, which calls the shared BPL00100
' function. lcSenderFlag is state that every step branches on, so it must be set before columns or
' data are requested. Only "BPL00100" is handled; any other flag leaves the grid without columns
' or rows.
Imports R_Common
Imports R_FrontEnd
Imports Telerik.WinControls.UI
Imports NorroFen
Imports SolvaVio_Resources

Namespace BIMASAKTI_LookUp
Public Class LookupForm
    Inherits R_FormBase

    ''' <summary>
    ''' Relative service path used by both proxy creations in this class.
    ''' </summary>
    Public Const C_ServiceNamePublicStreaming As String = "SolvaVioService/SolvaVioStreamingService.svc"

    ''' <summary>
    ''' Starts empty, so no Select Case branch in this class matches until the init handler has
    ''' copied the sender flag in.
    ''' </summary>
    Dim lcSenderFlag As String = ""
    Dim lcSenderColumn As String

    Dim lcCompId As String
    Dim lcLang As String

    Dim _LAFTER_INIT As Boolean

#Region "Method Subroutine"
    ''' <summary>
    ''' Only public properties typed String or Int32 become columns; other types are skipped. Header
    ''' text is looked up in the resource class by property name. After the loop, columns are
    ''' reordered, localized and best fitted.
    ''' </summary>
    Private Sub getColumns(DTOParam As Object)
        Dim oTypeList As Type = DTOParam.GetType
        Dim lcColumnName As String

        For Each oPropInfo As System.Reflection.PropertyInfo In oTypeList.GetProperties()
            Dim lcpropType = oPropInfo.PropertyType.Name.ToString()

            ' The check uses the short type name, so a Nullable Int32 property reports
            ' "Nullable`1" and gets no column.
            If (lcpropType = "String") Or (lcpropType.Equals("String")) Then

                lcColumnName = oPropInfo.Name
                Dim R_GridViewColumn As New R_GridViewTextBoxColumn

                With R_GridViewColumn
                    .HeaderText = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), lcColumnName)
                    .Name = lcColumnName
                    .FieldName = lcColumnName
                    .R_ResourceId = lcColumnName
                    .AllowFiltering = True
                    ' The text column is added only inside the BPL00100 case. For any other flag,
                    ' String properties produce no column, while Int32 columns below are still
                    ' added.
                    Select Case lcSenderFlag
                        Case "BPL00100"
                            ' For BPL00100 the four name columns get a fixed 200 minimum width,
                            ' the listed ID and status columns are hidden, and any other text
                            ' column keeps its defaults.
                            Select Case lcColumnName
                                Case "CUNIT_TYPE_NAME"
                                    .MinWidth = 200
                                    .Width = 200
                                Case "CFLOOR_NAME"
                                    .MinWidth = 200
                                    .Width = 200
                                Case "CBUILDING_NAME"
                                    .MinWidth = 200
                                    .Width = 200
                                Case "CTENANT_NAME"
                                    .MinWidth = 200
                                    .Width = 200
                                Case "CPROPERTY_ID"
                                    .IsVisible = False
                                Case "CTENANT_ID"
                                    .IsVisible = False
                                Case "CBUILDING_ID"
                                    .IsVisible = False
                                Case "CFLOOR_ID"
                                    .IsVisible = False
                                Case "CUNIT_ID"
                                    .IsVisible = False
                                Case "CUNIT_TYPE"
                                    .IsVisible = False
                                Case "CAGGREEMENT_NO"
                                    .IsVisible = False
                                Case "CSTRATA_STATUS"
                                    .IsVisible = False
                                Case "CLEASE_STATUS"
                                    .IsVisible = False
                            End Select

                            Me.gvLookUp.Columns.Add(R_GridViewColumn)
                    End Select

                End With

            ElseIf (lcpropType = "Int32") Or (lcpropType.Equals("Int32")) Then
                Dim R_GvNumericColumn As New R_GridViewDecimalColumn
                lcColumnName = oPropInfo.Name


                With R_GvNumericColumn
                    .HeaderText = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), lcColumnName)
                    .Name = lcColumnName
                    .FieldName = lcColumnName
                    .AllowFiltering = True
                    Select Case lcSenderFlag
                        ' Every Int32 column is hidden for BPL00100.
                        Case "BPL00100"
                            .IsVisible = False
                    End Select
                End With
                Me.gvLookUp.Columns.Add(R_GvNumericColumn)
            End If
        Next

        ' Runs after the loop because reorderingColumns looks columns up by name, so they must
        ' already exist.
        reorderingColumns(lcSenderFlag, Me.gvLookUp.MasterTemplate.Columns)

        Me.gvLookUp.R_SetTextLanguageBaseGrid()

        Me.gvLookUp.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Each Move places one column at the target index and shifts the rest right. After the four
    ''' moves, the grid starts with CUNIT_TYPE_NAME, CFLOOR_NAME, CBUILDING_NAME and CTENANT_NAME.
    ''' This relies on getColumns having added those four columns.
    ''' </summary>
    Private Sub reorderingColumns(pcSenderFlag As String, ByRef oColumnList As GridViewColumnCollection)
        Select Case pcSenderFlag
            Case "BPL00100"
                oColumnList.Move(oColumnList("CUNIT_TYPE_NAME").Index, 0)
                oColumnList.Move(oColumnList("CFLOOR_NAME").Index, 1)
                oColumnList.Move(oColumnList("CBUILDING_NAME").Index, 2)
                oColumnList.Move(oColumnList("CTENANT_NAME").Index, 3)
        End Select
    End Sub
#End Region


    ''' <summary>
    ''' The parameter is read late bound, so it must expose _CLOOKUPSENDERFLAG and, for BPL00100,
    ''' _CPROPERTY_ID, _CTENANT_ID and _CLANG_ID. Otherwise a missing-member error is raised at run
    ''' time.
    ''' </summary>
    Private Sub LookupForm_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim lcTemp As Object = Nothing
        Dim loRes As New Resources_Dummy_Class

        lcSenderFlag = poParameter._CLOOKUPSENDERFLAG
        Me.gvLookUp.EnableFiltering = True
        Me.gvLookUp.MasterTemplate.EnableFiltering = True
        ' Escape and Enter are routed to the cancel and OK buttons of the lookup-and-find control.
        Me.CancelButton = R_ReturnLookUpAndFind1.R_CancelButton
        Me.AcceptButton = R_ReturnLookUpAndFind1.R_OKButton

        Select Case lcSenderFlag
            Case "BPL00100"
                ' This request DTO is passed to R_RefreshGrid and comes back as poEntity in
                ' R_ServiceGetListRecord.
                Dim loParamValue As New SolvaVioStreamingServiceRef.LookUpUnitDTO
                With loParamValue
                    ._CPROPERTY_ID = poParameter._CPROPERTY_ID
                    ._CTENANT_ID = poParameter._CTENANT_ID
                    ._CLANG_ID = poParameter._CLANG_ID
                End With
                ' An empty list item serves only to give getColumns the row type to reflect over.
                lcTemp = New LookUpUnitListDTO
                getColumns(lcTemp)
                _LAFTER_INIT = True
                Me.gvLookUp.R_SetTextLanguageBaseGrid()

                ' Columns are created first so the bound rows map onto existing field names.
                Me.gvLookUp.R_RefreshGrid(loParamValue)
        End Select

    End Sub

#Region "gvLookUp"
    ''' <summary>
    ''' Widths are refit once data is bound, because cell contents change the best widths.
    ''' </summary>
    Private Sub gvLookUp_DataBindingComplete(sender As Object, e As Telerik.WinControls.UI.GridViewBindingCompleteEventArgs) Handles gvLookUp.DataBindingComplete
        Me.gvLookUp.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Errors are collected into an R_Exception and displayed rather than thrown. A failed load
    ''' therefore shows a message and leaves poListEntityResult unset.
    ''' </summary>
    Private Sub gvLookUp_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvLookUp.R_ServiceGetListRecord
        Dim loEx As New R_Exception
        Dim loClientProxy As SolvaVioStreamingServiceRef.BIMASAKTI_LookUpStreamingServiceClient = _
                        R_ServiceClientWrapper.R_GetServiceClient(Of SolvaVioStreamingServiceRef.IBIMASAKTI_LookUpStreamingService, SolvaVioStreamingServiceRef.BIMASAKTI_LookUpStreamingServiceClient)(e_ServiceClientType.StreamingServiceClient, C_ServiceNamePublicStreaming)
        Try
            Dim lcValue As String = ""

            Select Case lcSenderFlag
                Case "BPL00100"
                    Dim loEntUnit As SolvaVioStreamingServiceRef.LookUpUnitDTO = poEntity
                    Dim loResultUnit As New List(Of LookUpUnitListDTO)

                    loResultUnit = BPL00100(loEntUnit)

                    poListEntityResult = loResultUnit
            End Select

            loClientProxy.Close()

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Closes the proxy only if it is still open, on both the success and the failure path.
            If Not loClientProxy Is Nothing Then
                If Not loClientProxy.State = ServiceModel.CommunicationState.Closed Then
                    loClientProxy.Close()
                End If
                loClientProxy = Nothing
            End If
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

#Region "Streaming Services"
    ''' <summary>
    ''' Shared, so it needs no form instance. It sets the request fields as streaming context, calls
    ''' getLookUpUnit, reads the reply as byte-array chunks and combines them into DTOs.
    ''' </summary>
    Public Shared Function BPL00100(ByVal poParam As SolvaVioStreamingServiceRef.LookUpUnitDTO) As List(Of LookUpUnitListDTO)
        Dim loResult As List(Of LookUpUnitListDTO)
        Dim loClientProxy As SolvaVioStreamingServiceRef.BIMASAKTI_LookUpStreamingServiceClient = _
                R_ServiceClientWrapper.R_GetServiceClient(Of SolvaVioStreamingServiceRef.IBIMASAKTI_LookUpStreamingService, SolvaVioStreamingServiceRef.BIMASAKTI_LookUpStreamingServiceClient)(e_ServiceClientType.StreamingServiceClient, C_ServiceNamePublicStreaming)
        Dim loResultMsg As System.ServiceModel.Channels.Message
        Dim loData As IEnumerable(Of Byte())
        Dim loMsgEx As New R_Exception

        loResult = New List(Of LookUpUnitListDTO)
        Try
            With poParam
                ' getLookUpUnit takes no arguments, so the three request values travel only
                ' through these context keys.
                R_Utility.R_SetStreamingContext("CPROPERTY_ID", ._CPROPERTY_ID)
                R_Utility.R_SetStreamingContext("CTENANT_ID", ._CTENANT_ID)
                R_Utility.R_SetStreamingContext("CLANG_ID", ._CLANG_ID)
            End With

            loResultMsg = loClientProxy.getLookUpUnit()

            loData = R_StreamUtility(Of Byte()).ReadFromMessage(loResultMsg)
            Dim loResulttes As List(Of LookUpUnitListDTO) = R_Utility.R_CombineData(Of LookUpUnitListDTO)(loData)

            ' Each item is copied into a fresh DTO carrying eight fields. Copying stops at the
            ' first Nothing item, so items A, Nothing, B yield only A.
            For Each loItem As LookUpUnitListDTO In loResulttes
                If loItem IsNot Nothing Then
                    loResult.Add(New LookUpUnitListDTO With {.CUNIT_TYPE = loItem.CUNIT_TYPE,
                                    .CUNIT_TYPE_NAME = loItem.CUNIT_TYPE_NAME,
                                    .CFLOOR_ID = loItem.CFLOOR_ID,
                                    .CFLOOR_NAME = loItem.CFLOOR_NAME,
                                    .CBUILDING_ID = loItem.CBUILDING_ID,
                                    .CBUILDING_NAME = loItem.CBUILDING_NAME,
                                    .CTENANT_ID = loItem.CTENANT_ID,
                                    .CTENANT_NAME = loItem.CTENANT_NAME})
                Else
                    Exit For
                End If
            Next


        Catch ex As Exception
            loMsgEx.Add(ex)
        Finally
            If Not loClientProxy Is Nothing Then
                If Not loClientProxy.State = ServiceModel.CommunicationState.Closed Then
                    loClientProxy.Close()
                End If
                loClientProxy = Nothing
            End If
        End Try
        ' Rethrows any collected error only after the Finally block has closed the proxy. When
        ' nothing failed, the list is returned, and it is empty if the reply held no items.
        loMsgEx.ThrowExceptionIfErrors()

        Return loResult
    End Function
#End Region
#End Region

End Class
End Namespace
