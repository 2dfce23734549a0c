' Loads the product header grid from a streaming service, shows the current record's photo in a
' picture box, and connects conductor events to the grid and page view. On master init a DTO
' carrying the company id is built, currency is fetched, and the grid refresh runs the streaming
' list handler, which combines received byte chunks into stream DTOs and maps each non-null one to
' a grid row. Photo display writes the record's bytes to a temp file with a .png suffix and loads
' a detached bitmap from it, or else falls back to clearing the picture and the current record's
' photo. Errors are collected in an R_Exception and thrown or displayed after cleanup.
Imports System.Windows.Forms
Imports R_FrontEnd
Imports R_Common
Imports GSM04300Front.GSM04300RegularServiceRef
Imports GSM04300Front.GSM04300StreamServiceRef
Imports R_FrontEnd.Responses
Imports GSM04300Common

Partial Public Class GSM04300
    Inherits R_FrontEnd.R_FormBase

    Private Sub GSM04300_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As New R_Exception
        Dim loParam As New GSM04300DTO
        Try
            With loParam
                .cCompanyId = R_GlobalVar.CompId
            End With

            ' Currency is fetched before the grid refresh, so a failure here skips the refresh and
            ' goes straight to the catch.
            GetCurrency(loParam)
            gvHeader.R_RefreshGrid(loParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

#Region "Grid Handling"
    Private Sub gvHeader_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvHeader.R_ServiceGetListRecord
        Dim loClient As GSM04300StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM04300StreamingService, GSM04300StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)

        Dim loEx As New R_Exception
        Dim llstResult As New List(Of GSM04300StreamDTO)
        Dim llstHeaderResult As New List(Of GSM04300GridHeaderDTO)

        Try
            ' The company id reaches the service through the streaming context because
            ' GetHeaderDataList takes no arguments.
            R_Utility.R_SetStreamingContext("cCompanyId", poEntity.cCompanyId)

            Dim loMsgResult As ServiceModel.Channels.Message = loClient.GetHeaderDataList()

            Dim loStreamResult As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loMsgResult)

            llstResult = R_Utility.R_CombineData(Of GSM04300StreamDTO)(loStreamResult)

            ' Closing here lets the Finally block tell success from failure: if an exception
            ' struck before this line, the client is still open and gets aborted.
            loClient.Close()
            For Each loEntity As GSM04300StreamDTO In llstResult

                ' Null entries are skipped, so the grid can have fewer rows than the stream
                ' delivered.
                If loEntity IsNot Nothing Then
                    Dim loHeader As New GSM04300GridHeaderDTO
                    With loHeader
                        .cProductId = loEntity.CPRODUCT_ID
                        .cProductName = loEntity.CPRODUCT_NAME
                    End With
                    llstHeaderResult.Add(loHeader)
                End If

            Next
            poListEntityResult = llstHeaderResult
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            ' A typed fault carries a list of server-side exceptions, which are copied one by one
            ' so each is reported.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient.State <> ServiceModel.CommunicationState.Closed Then
                loClient.Abort()
            End If
        End Try

        ' Thrown only after the Finally block has released the client; on error poListEntityResult
        ' is left untouched.
        loEx.ThrowExceptionIfErrors()
    End Sub
#End Region

    Private Sub DisplayItPhoto(loEntity As GSM04300ConDTO)
        Dim loEx As New R_Exception
        Try
            lcTempFilePhotoExt = ""
            ' Without a usable photo the path stays the bare temp name with no suffix.
            lcTempFilePhotoExt = lcTempFilePhoto

            If loEntity IsNot Nothing Then
                If loEntity.oPhoto IsNot Nothing Then
                    ' A null entity, a null photo, or a zero-length photo all end in the default
                    ' branch.
                    If loEntity.oPhoto.Length <> 0 Then
                        lcTempFilePhotoExt = lcTempFilePhoto & ".png"
                        R_Utility.ConvertByteToFile(lcTempFilePhotoExt, loEntity.oPhoto)
                        LoadImagePhoto()
                    Else
                        LoadImagePhotoDefault()
                    End If
                Else
                    LoadImagePhotoDefault()
                End If
            Else
                LoadImagePhotoDefault()
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    Private Sub LoadImagePhoto()
        Dim loEx As New R_Exception

        Try
            If System.IO.File.Exists(lcTempFilePhotoExt) Then
                PictureBox1.Image = LoadImageFromFile(lcTempFilePhotoExt)
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' The error is displayed, not thrown, so a bad image file does not stop the caller.
        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If

    End Sub

    Private Sub LoadImagePhotoDefault()
        ' Clearing happens only when the file at loPath exists; otherwise the picture box keeps
        ' its current image.
        If System.IO.File.Exists(loPath) Then
            Me.PictureBox1.Image = Nothing
            ' The Count check prevents casting a missing Current item when the binding source is
            ' empty.
            If bsconHeader.Count > 0 Then
                DirectCast(bsconHeader.Current, GSM04300ConDTO).oPhoto = Nothing
            End If

        End If
    End Sub

    Private Function LoadImageFromFile(fileName As String) As Drawing.Bitmap
        ' The image is copied into a new bitmap and the file-backed one is disposed, which keeps
        ' the temp file from staying locked for the next write.
        Using bmpTemp As New Drawing.Bitmap(fileName)
            Return New Drawing.Bitmap(bmpTemp)
        End Using
    End Function

    Private Sub conHeader_R_BeforeAdd(ByRef plCancel As Boolean) Handles conHeader.R_BeforeAdd
        pvProductMaster.SelectedPage = pvProductEntry
    End Sub

    Private Sub conHeader_R_BeforeCancel(ByRef poEntity As Object, ByVal peMode As R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conHeader.R_BeforeCancel
        CopyTo = Nothing
    End Sub

    Private Sub conHeader_R_ConvertToGridEntity(poEntity As Object, ByRef poGridEntity As Object) Handles conHeader.R_ConvertToGridEntity
        Dim loTempEntity As GSM04300ConDTO

        loTempEntity = DirectCast(poEntity, GSM04300ConDTO)

        Dim loGridEntity As GSM04300GridHeaderDTO

        ' The conductor entity is converted into a grid header row so the grid can show the saved
        ' record.
        loGridEntity = R_Utility.R_ConvertObjectToObject(Of GSM04300ConDTO, GSM04300GridHeaderDTO)(loTempEntity)
        poGridEntity = loGridEntity
    End Sub
End Class
