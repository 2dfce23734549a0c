Imports System.ServiceModel
Imports RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef

''' <summary>
''' The lookup of the code in the parameter's _cLookUpSenderFlag (GENERAL_PUB_DTO or HOTEL_PUB_DTO): lists
''' the code's rows, filtered by the parameter, in a grid of the code's row type (RHAPSODY_PUB_StreamingServiceRef,
''' e.g. GSL01300DTO for GSL01300); OK returns the chosen row to the opener.
''' </summary>
Public Class LookUpForm
    Friend Const C_ServiceNameStreaming As String = "RHAPSODY_PUB_Service/RHAPSODY_PUB_StreamingService.svc"
    Private _RowType As Type

    Private Sub LookUpForm_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        _RowType = GetType(GSL05000DTO).Assembly.GetType(GetType(GSL05000DTO).Namespace & "." & poParameter._cLookUpSenderFlag & "DTO", True)
        gvLookUp.Columns.Clear()
        For Each loProp As Reflection.PropertyInfo In _RowType.GetProperties()
            gvLookUp.Columns.Add(New R_GridViewTextBoxColumn With {.Name = loProp.Name, .FieldName = loProp.Name, .R_ResourceId = loProp.Name,
                                 .HeaderText = R_Utility.R_GetMessage(GetType(LookUpForm), loProp.Name), .AllowFiltering = True})
        Next
        CancelButton = R_ReturnLookUpAndFind1.R_CancelButton
        AcceptButton = R_ReturnLookUpAndFind1.R_OKButton
        gvLookUp.R_RefreshGrid(poParameter)
    End Sub

    Private Sub gvLookUp_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvLookUp.R_ServiceGetListRecord
        poListEntityResult = getLookUpList(poEntity, _RowType)
    End Sub

    ''' <summary>The rows of the parameter's lookup code as poRowType; the parameter's fields go in the streaming context without their "_".</summary>
    Public Shared Function getLookUpList(poParameter As Object, poRowType As Type) As IList
        Dim loEx As New R_Exception
        Dim loRtn As IList = CType(Activator.CreateInstance(GetType(List(Of )).MakeGenericType(poRowType)), IList)
        Dim loClient As RHAPSODY_PUB_StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IRHAPSODY_PUB_StreamingService, RHAPSODY_PUB_StreamingServiceClient)(e_ServiceClientType.StreamingService, C_ServiceNameStreaming)
        Try
            For Each loProp As Reflection.PropertyInfo In poParameter.GetType().GetProperties().Where(Function(p) p.Name.StartsWith("_"))
                R_Utility.R_SetStreamingContext(loProp.Name.Substring(1), If(loProp.GetValue(poParameter, Nothing), ""))
            Next
            Dim loMsg As ServiceModel.Channels.Message = loClient.getLookUpList()
            Dim loRows = R_Utility.R_CombineData(Of Dictionary(Of String, Object))(R_StreamUtility(Of Byte()).ReadFromMessage(loMsg))
            loMsg.Close()
            For Each loRow As Dictionary(Of String, Object) In loRows
                Dim loItem As Object = Activator.CreateInstance(poRowType)
                For Each loProp As Reflection.PropertyInfo In poRowType.GetProperties()
                    Dim lcKey As String = loRow.Keys.FirstOrDefault(Function(k) k.Equals(loProp.Name, StringComparison.OrdinalIgnoreCase))
                    If lcKey IsNot Nothing AndAlso loRow(lcKey) IsNot Nothing Then loProp.SetValue(loItem, CStr(loRow(lcKey)), Nothing)
                Next
                loRtn.Add(loItem)
            Next
            loClient.Close()
        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient.State <> CommunicationState.Closed Then loClient.Abort()
        End Try
        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function
End Class

''' <summary>The product lookup (ICL00100) of the product-range reports: the lookup form on the company's products.</summary>
Public Class LookUpFormICL00100
    Inherits LookUpForm
End Class
