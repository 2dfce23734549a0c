' Lets the user filter a history list by program, user and action, view it in a grid, and open a
' popup that clears history. On master init the form fills the program and user combos from a
' streaming service and builds a fixed OPEN/CLOSE action list. It also sets localized
' empty-selection texts and the popup title. The search button packs the combo values and the
' global company id into a DTO and refreshes the grid, whose list handler passes those fields to
' the service as streaming context. Each of the three service calls creates its own client, closes
' it in Finally, and raises any collected errors only after that cleanup.
Imports R_Common
Imports R_FrontEnd
Imports SAI00100Common
Imports System.ServiceModel
Imports SAI00100FrontResources

Public Class SAI00100
    Inherits R_FrontEnd.R_FormBase

    ''' <summary>
    ''' Relative service path shared by all three service calls; the client wrapper resolves it as a
    ''' streaming service client.
    ''' </summary>
    Private C_ServiceNameStream As String = "SAI00100Service/SAI00100StreamingService/SAI00100StreamingService.svc"

    ''' <summary>
    ''' Any failure, such as LoadCmbProgram raising, skips the remaining setup steps; the error is
    ''' collected and rethrown after the Try.
    ''' </summary>
    Private Sub SAI00100_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim oCmbType As New Resources_Dummy_Class
        Dim loLsvcEx As New R_Exception()
        Dim loListCodes As New List(Of SAM01700StreamingServiceRef.CmbDTO)
        Try

            'Set Datasource
            bsCmbProgram.DataSource = LoadCmbProgram()
            bsCmbUser.DataSource = LoadCmbUser()

            'Populate Action
            loListCodes.Add(New SAM01700StreamingServiceRef.CmbDTO() With {.CCODE = "OPEN", .CDESC = "OPEN"})
            loListCodes.Add(New SAM01700StreamingServiceRef.CmbDTO() With {.CCODE = "CLOSE", .CDESC = "CLOSE"})

            bsCmbAction.DataSource = loListCodes

            'assign resource text for combo box
            cmbProgram.NullText = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_NoProg")
            cmbUser.NullText = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_NoUser")
            cmbAction.NullText = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_NoAction")

            'set resource text for popup
            popupClearHistory.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_ClearHistory")
        Catch ex As Exception
            loLsvcEx.Add(ex)
        End Try

        loLsvcEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Runs when btnSearch_Click calls R_RefreshGrid, and poEntity is the DTO built there.
    ''' GetHistory takes no arguments, so the filters travel as named streaming context values set
    ''' before the call.
    ''' </summary>
    Private Sub gvHistory_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvHistory.R_ServiceGetListRecord
        Dim loClient As SAM01700StreamingServiceRef.SAI00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM01700StreamingServiceRef.ISAI00100StreamingService,
                                 SAM01700StreamingServiceRef.SAI00100StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamServiceModel, _
                                                                                             C_ServiceNameStream)
        Dim loEx As New R_Exception
        Dim loTempListResult As List(Of SAI00100DTO)
        Dim loTempResult As List(Of SAI00100DTO) = New List(Of SAI00100DTO)
        Try
            With CType(poEntity, SAI00100DTO)
                R_Utility.R_SetStreamingContext("CCOMPANY_ID", .CCOMPANY_ID)
                R_Utility.R_SetStreamingContext("CPROGRAM_ID", .CPROGRAM_ID)
                R_Utility.R_SetStreamingContext("CUSER_ID", .CUSER_ID)
                R_Utility.R_SetStreamingContext("CACTION", .CACTION)
            End With

            Dim loResultStream = loClient.GetHistory()
            ' The result is read as a sequence of byte-array chunks, and R_CombineData rebuilds
            ' SAI00100DTO records from them.
            Dim loReadData As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loResultStream)
            loTempListResult = R_Utility.R_CombineData(Of SAI00100DTO)(loReadData)

            ' Copying stops at the first Nothing entry and drops anything after it; for example,
            ' [A, B, Nothing, C] yields [A, B].
            For Each loData In loTempListResult
                If loData IsNot Nothing Then
                    loTempResult.Add(loData)
                Else
                    Exit For
                End If
            Next

            ' Assigned only on success; on error the grid's result is left as passed in, and the
            ' exception is raised at the end.
            poListEntityResult = loTempResult

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Runs on success and on failure, closing the client unless it is already in the
            ' Closed state.
            If loClient IsNot Nothing Then
                If loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Each combo is read with "," as the separator argument, and the result is passed
        ' unchanged as a filter string.
        Dim lcProg As String = cmbProgram.R_GetValue(",")
        Dim lcUser As String = cmbUser.R_GetValue(",")
        Dim lcAction As String = cmbAction.R_GetValue(",")

        ' The company id comes from the global variable, not from a combo, so it is never
        ' user-selected here.
        gvHistory.R_RefreshGrid(New SAI00100DTO With {.CCOMPANY_ID = R_FrontEnd.R_GlobalVar.CompId, _
                                                      .CPROGRAM_ID = lcProg, _
                                                      .CUSER_ID = lcUser, _
                                                      .CACTION = lcAction
                                                      })
    End Sub

    ''' <summary>
    ''' On success it returns from inside Try. Execution reaches Return Nothing only through a
    ''' catch, so a caller gets Nothing only if ThrowExceptionIfErrors does not throw there.
    ''' </summary>
    Private Function LoadCmbProgram() As List(Of SAM01700StreamingServiceRef.CmbDTO)
        Dim loClient As SAM01700StreamingServiceRef.SAI00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM01700StreamingServiceRef.ISAI00100StreamingService, _
                                                    SAM01700StreamingServiceRef.SAI00100StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamServiceModel, _
                                                                                                C_ServiceNameStream)
        Dim loEx As New R_Exception
        Dim loTempResult As New List(Of SAM01700StreamingServiceRef.CmbDTO)
        Try
            Dim loResultStream = loClient.GetCmbProgram()
            Dim loReadData As IEnumerable(Of SAM01700StreamingServiceRef.CmbDTO) = R_StreamUtility(Of SAM01700StreamingServiceRef.CmbDTO).ReadFromMessage(loResultStream)

            ' This uses the same stop-at-first-Nothing rule as the history loader.
            For Each lodata In loReadData
                If lodata IsNot Nothing Then
                    loTempResult.Add(lodata)
                Else
                    Exit For
                End If
            Next

            Return loTempResult

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The client is closed here whether the call returned or failed, because a Return
            ' inside Try still runs Finally.
            If loClient IsNot Nothing Then
                If loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

        Return Nothing
    End Function

    ''' <summary>
    ''' Same flow as LoadCmbProgram, but it calls GetCmbUser, and its result feeds bsCmbUser during
    ''' init.
    ''' </summary>
    Private Function LoadCmbUser() As List(Of SAM01700StreamingServiceRef.CmbDTO)
        Dim loClient As SAM01700StreamingServiceRef.SAI00100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM01700StreamingServiceRef.ISAI00100StreamingService, _
                                                    SAM01700StreamingServiceRef.SAI00100StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamServiceModel, _
                                                                                                C_ServiceNameStream)
        Dim loEx As New R_Exception
        Dim loTempResult As New List(Of SAM01700StreamingServiceRef.CmbDTO)
        Try
            Dim loResultStream = loClient.GetCmbUser()
            Dim loReadData As IEnumerable(Of SAM01700StreamingServiceRef.CmbDTO) = R_StreamUtility(Of SAM01700StreamingServiceRef.CmbDTO).ReadFromMessage(loResultStream)

            For Each lodata In loReadData
                If lodata IsNot Nothing Then
                    loTempResult.Add(lodata)
                Else
                    Exit For
                End If
            Next

            Return loTempResult

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

        Return Nothing
    End Function

    ''' <summary>
    ''' A new ClearHistoryForm instance is supplied every time the popup opens, so no state carries
    ''' over between openings.
    ''' </summary>
    Private Sub popupClearHistory_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles popupClearHistory.R_Before_Open_Form
        poTargetForm = New ClearHistoryForm()
    End Sub
End Class
