Imports System.ServiceModel
Imports System.ServiceModel.Activation
Imports R_Exception = R_Common.R_Exception
Imports R_Utility = R_Common.R_Utility
Imports R_BackGlobalVar = R_BackEnd.R_BackGlobalVar

Public Class SAM01600StreamingService
    Implements ISAM01600StreamingService

    ''' <summary>
    ''' Builds a ParameterDTO from two streaming-context entries and asks
    ''' SAM01600Cls.GetDatabaseName for the databases. The result is streamed back as CHUNK_SIZE
    ''' byte chunks in a message tagged "GetDatabaseName".
    ''' </summary>
    Public Function GetDatabaseName() As Channels.Message Implements ISAM01600StreamingService.GetDatabaseName
        Dim loException As New R_Exception
        Dim loCls As New SAM01600Back.SAM01600Cls
        Dim msg As Channels.Message = Nothing
        Dim loParam As New SAM01600Back.ParameterDTO
        Dim loRtnTemp As New List(Of Byte())
        Dim loResult As List(Of SAM01600Common.DatabaseDTOnon)

        Try

            ' The CInt and CStr conversions run inside the Try, so a context value that cannot be
            ' converted is collected like any back-end error.
            loParam.InstanceMode = CInt(R_Utility.R_GetStreamingContext("InstanceMode"))
            loParam.ConnectionString = CStr(R_Utility.R_GetStreamingContext("ConnectionString"))


            loResult = loCls.GetDatabaseName(loParam)

            ' Each chunk is passed through unchanged; the tag names the operation for the
            ' receiving side.
            msg = R_Common.R_StreamUtility(Of Byte()).WriteToMessage(
            (From row1 In R_Utility.R_GetChunkData(loResult, R_BackGlobalVar.CHUNK_SIZE)
                Select row1), "GetDatabaseName")


        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ConvertAndThrowToServiceExceptionIfErrors()

        Return msg
    End Function

    ''' <summary>
    ''' Follows the same flow as GetDatabaseName but sets only InstanceMode. ConnectionString is
    ''' left at whatever value a new ParameterDTO holds.
    ''' </summary>
    Public Function GetServerName() As Channels.Message Implements ISAM01600StreamingService.GetServerName
        Dim loException As New R_Exception
        Dim loCls As New SAM01600Back.SAM01600Cls
        Dim msg As Channels.Message = Nothing
        Dim loParam As New SAM01600Back.ParameterDTO
        Dim loRtnTemp As New List(Of Byte())
        Dim loResult As List(Of SAM01600Common.ServerDTOnon)

        Try

            loParam.InstanceMode = CInt(R_Utility.R_GetStreamingContext("InstanceMode"))

            loResult = loCls.GetServerName(loParam)

            msg = R_Common.R_StreamUtility(Of Byte()).WriteToMessage(
            (From row1 In R_Utility.R_GetChunkData(loResult, R_BackGlobalVar.CHUNK_SIZE)
                Select row1), "GetServerName")


        Catch ex As Exception
            loException.Add(ex)
        End Try

        ' If any step failed, msg is still Nothing at this point.
        loException.ConvertAndThrowToServiceExceptionIfErrors()

        Return msg
    End Function

    ''' <summary>
    ''' Has an empty body, so a call returns at once. Its parameters are back-end DatabaseDTO and
    ''' ServerDTO lists, while the streaming methods send the Common "DTOnon" types.
    ''' </summary>
    Public Sub Dummy(poPar2 As List(Of SAM01600Back.DatabaseDTO), poPar3 As List(Of SAM01600Back.ServerDTO)) Implements ISAM01600StreamingService.Dummy

    End Sub
End Class
