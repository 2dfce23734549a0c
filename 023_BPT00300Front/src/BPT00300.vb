Imports System.ServiceModel
Imports R_Common
Imports R_FrontEnd
Imports BIMASAKTI_LookUp
Imports BPT00300Front.BPT00300ServiceRef
Imports BPT00300Front.BPT00300StreamingServiceRef

''' <summary>
''' BPT00300, regular goods in/out (transaction 110030). BPI00100's inquiry opens it with a
''' BPT00300DTO holding the property and reference number; it shows that request read-only, with
''' its goods items, through BPT00300Service and BPT00300StreamingService.
''' </summary>
Public Class BPT00300
    ''' <summary>
    ''' Both paths are relative; R_ServiceClientWrapper pairs cService with
    ''' e_ServiceClientType.RegularService and cServiceStreaming with StreamingService, so each
    ''' constant must stay with its matching client type below.
    ''' </summary>
    Private Const cService As String = "BPT00300Service/BPT00300Service.svc",
        cServiceStreaming As String = "BPT00300Service/BPT00300StreamingService.svc"

    ''' <summary>
    ''' Runs when the master form opens this one; CType throws on anything other than a BPT00300DTO
    ''' or Nothing. Only the property ID and reference number are taken from the parameter, user and
    ''' language come from the session, and R_GetEntity then drives R_ServiceGetRecord followed by
    ''' R_Display.
    ''' </summary>
    Private Sub BPT00300_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loParam As BPT00300DTO = CType(poParameter, BPT00300DTO)

        ' Without a parameter, no record is fetched and the form stays empty.
        If loParam Is Nothing Then Exit Sub
        conForm.R_GetEntity(New BPT00300DTO With {._CPROPERTY_ID = loParam._CPROPERTY_ID, ._CREFERENCE_NO = loParam._CREFERENCE_NO,
                                                   ._CUSER_ID = R_GlobalVar.UserId, ._CLANG_ID = R_GlobalVar.CultureUI.TwoLetterISOLanguageName})
    End Sub

    ''' <summary>
    ''' The conductor hands in the key entity built in R_Init_From_Master and shows whatever is put
    ''' in poEntityResult.
    ''' </summary>
    Private Sub conForm_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles conForm.R_ServiceGetRecord
        Dim loService As BPT00300ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00300Service, BPT00300ServiceClient)(e_ServiceClientType.RegularService, cService)
        Dim loEx As New R_Exception
        Dim loResult As BPT00300DTO

        Try
            ' This is the form's only call on the regular client; the other operations of
            ' BPT00300ServiceClient are not used here.
            loResult = loService.Svc_R_GetRecord(CType(poEntity, BPT00300DTO))
            If loResult IsNot Nothing Then
                ' The server keeps dates as yyyyMMdd and times as HH:mm; the boxes show the Date fields.
                With loResult
                    ' The two-operand If keeps the parsed value unless setDateTimeFromString gives
                    ' Nothing, in which case the box gets Date.MinValue, so an empty server string
                    ' still yields a valid Date.
                    ._DREFERENCE_DATE = If(Common.setDateTimeFromString(._CREFERENCE_DATE), Date.MinValue)
                    ._DWORK_SCH_DATE_FROM = If(Common.setDateTimeFromString(._CWORK_SCH_DATE_FROM), Date.MinValue)
                    ._DWORK_SCH_DATE_TO = If(Common.setDateTimeFromString(._CWORK_SCH_DATE_TO), Date.MinValue)
                    ._DWORK_SCH_TIME_FROM = If(Common.setDateTimeFromString(._CWORK_SCH_TIME_FROM), Date.MinValue)
                    ._DWORK_SCH_TIME_TO = If(Common.setDateTimeFromString(._CWORK_SCH_TIME_TO), Date.MinValue)
                End With
            End If
            ' When the service returns Nothing, Nothing reaches the conductor and
            ' conForm_R_Display skips the grid.
            poEntityResult = loResult
            loService.Close()
        Catch ex As FaultException(Of R_ServiceExceptions)
            ' Service-side errors travel in the fault detail as R_ServiceExceptions; copying their
            ' list keeps the server's own messages for the user.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Both catch paths only collect; the single throw here turns any failure into one
        ' R_Exception for the conductor.
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The displayed header entity is passed on to the grid, where it arrives as poEntity in
    ''' gvDetail_R_ServiceGetListRecord.
    ''' </summary>
    Private Sub conForm_R_Display(poEntity As Object, peMode As R_Conductor.e_Mode) Handles conForm.R_Display
        If poEntity IsNot Nothing Then gvDetail.R_RefreshGrid(poEntity)
    End Sub

    ''' <summary>The goods items of the request (getWorkingList reads its keys from the streaming context).</summary>
    Private Sub gvDetail_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvDetail.R_ServiceGetListRecord
        Dim loProxy As BPT00300StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00300StreamingService, BPT00300StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceStreaming)
        Dim loEntity As BPT00300DTO = CType(poEntity, BPT00300DTO)
        Dim loEx As New R_Exception
        Dim loRtn As New List(Of BPT00300CommonDTO)

        Try
            ' getWorkingList takes no arguments, so all four keys must be placed in the streaming
            ' context before it is called.
            R_Utility.R_SetStreamingContext("CPROPERTY_ID", loEntity._CPROPERTY_ID)
            R_Utility.R_SetStreamingContext("CREFERENCE_NO", loEntity._CREFERENCE_NO)
            R_Utility.R_SetStreamingContext("CUSER_ID", R_GlobalVar.UserId)
            R_Utility.R_SetStreamingContext("CLANG_ID", R_GlobalVar.CultureUI.TwoLetterISOLanguageName)
            ' ReadFromMessage reads the byte chunks of the reply and R_CombineData rebuilds the
            ' items; each is then copied field by field into the service-reference
            ' BPT00300CommonDTO, whose underscored properties the grid binds to.
            For Each loItem As BPT00300Common.BPT00300CommonDTO In R_Utility.R_CombineData(Of BPT00300Common.BPT00300CommonDTO)(R_StreamUtility(Of Byte()).ReadFromMessage(loProxy.getWorkingList()))
                loRtn.Add(New BPT00300CommonDTO With {._CPROPERTY_ID = loItem.CPROPERTY_ID, ._CTRANSACTION_CODE = loItem.CTRANSACTION_CODE,
                          ._CREFERENCE_DATE = loItem.CREFERENCE_DATE, ._CREFERENCE_NO = loItem.CREFERENCE_NO, ._ISEQ_NO = loItem.ISEQ_NO,
                          ._CWORK_ITEM_LIST = loItem.CWORK_ITEM_LIST, ._IQTY = loItem.IQTY, ._CDESCRIPTION = loItem.CDESCRIPTION,
                          ._CWORKING_STATUS_NAME = loItem.CWORKING_STATUS_NAME})
            Next
            ' An empty reply gives an empty list, so the grid is cleared rather than left with old
            ' rows.
            poListEntityResult = loRtn
            loProxy.Close()
        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub
End Class
