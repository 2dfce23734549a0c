Imports R_Common
Imports R_FrontEnd
Imports SAM02200Common

''' <summary>
''' UploadForm's program lookup: lists the programs (SAM02200StreamingService getProgramList) and
''' hands the chosen row back as a SAM02200Common.ProgramDTO through its OK button.
''' </summary>
Public Class LookupForm
    Inherits R_FormBase

    Private Const C_ServiceNameStream As String = "SAM02200Service/SAM02200StreamingService/SAM02200StreamingService.svc"
    ''' <summary>
    ''' The BindingSource is typed on ProgramDTO, so the grid can build its columns from that type
    ''' before any rows arrive.
    ''' </summary>
    Friend WithEvents bsProgram As New BindingSource With {.DataSource = GetType(ProgramDTO)}
    Friend WithEvents gvProgram As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                                                          .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    Friend WithEvents btnReturn As New R_ReturnLookUpAndFind With {.Dock = DockStyle.Bottom, .Height = 36}

    Public Sub New()
        Text = "Program"
        ' The return button and the grid share bsProgram, so the row that is current in the grid
        ' is the row the button hands back.
        btnReturn.R_BindingSource = bsProgram
        gvProgram.DataSource = bsProgram
        ' The grid is added before the bottom-docked button because WinForms docks the last-added
        ' control first. The button takes the bottom strip, and the grid fills the rest.
        Controls.Add(gvProgram)
        Controls.Add(btnReturn)
    End Sub

    Private Sub LookupForm_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loClient As SAM01400StreamingServiceRef.SAM02200StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM01400StreamingServiceRef.ISAM02200StreamingService, SAM01400StreamingServiceRef.SAM02200StreamingServiceClient)(e_ServiceClientType.StreamingService, C_ServiceNameStream)
        Dim loEx As New R_Exception
        Try
            Dim loList As List(Of ProgramDTO) = R_Utility.R_CombineData(Of ProgramDTO)(R_StreamUtility(Of Byte()).ReadFromMessage(loClient.getProgramList()))
            ' Nothing entries are dropped wherever they appear, not only at the end, and the rows
            ' are sorted by CPROGRAM_ID before binding.
            bsProgram.DataSource = loList.Where(Function(x) x IsNot Nothing).OrderBy(Function(x) x.CPROGRAM_ID).ToList()
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Errors are rethrown to whatever raised R_Init_From_Master instead of being displayed
        ' here, and a failed load leaves bsProgram's earlier data source in place.
        loEx.ThrowExceptionIfErrors()
    End Sub
End Class
