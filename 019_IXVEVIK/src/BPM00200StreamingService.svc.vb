' Serves list data to streaming clients. Each method reads its filters from the streaming context
' by key and asks a new BPM00200CLS for a List of BPM00200StreamDTO. It then chunks the list by
' R_BackGlobalVar.CHUNK_SIZE into a WCF Message labelled with the method's own name. The tenant
' lists read CPROPERTY_ID and CTENANT_ID, and the property combo reads CCOMPANY_ID with CUSER_ID.
' Errors are gathered in an R_Exception and passed to ConvertAndThrowToServiceExceptionIfErrors
' after the Try block, before any Message is returned.
Imports R_Common
Imports BPM00200Back
Imports System.ServiceModel.Channels
Imports R_BackEnd
Imports BPM00200Common

Public Class BPM00200StreamingService
    Implements IBPM00200StreamingService

    Public Function GetTenantList() As Message Implements IBPM00200StreamingService.GetTenantList
        Dim loEx As New R_Exception
        Dim loCls As New BPM00200CLS()
        Dim llRtn As List(Of BPM00200StreamDTO)
        Dim loMsg As Message = Nothing

        Dim lcProperty As String = ""

        Try

            ' The property id arrives through the streaming context rather than as a parameter,
            ' which is why the operation takes no arguments; CType turns the returned value into
            ' the String held in lcProperty.
            lcProperty = CType(R_Utility.R_GetStreamingContext("CPROPERTY_ID"), String)

            llRtn = loCls.GetTenantList(lcProperty)

            ' When the back-end returns Nothing, no Message is built and the operation returns
            ' Nothing; an empty list still goes through chunking.
            If llRtn IsNot Nothing Then
                ' The second argument labels the message with the operation name, and each method
                ' here passes its own name.
                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPM00200StreamDTO)(llRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetTenantList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function
    Public Function GetTenantPropertyList() As Message Implements IBPM00200StreamingService.GetTenantPropertyList
        Dim loEx As New R_Exception
        Dim loCls As New BPM00200CLS()
        Dim llRtn As List(Of BPM00200StreamDTO)
        Dim loMsg As Message = Nothing

        Dim lcProperty As String = ""
        Dim lcTenant As String = ""

        Try

            lcProperty = CType(R_Utility.R_GetStreamingContext("CPROPERTY_ID"), String)
            ' The property id and the tenant id both filter this list, read from the same
            ' streaming context as in GetTenantList.
            lcTenant = CType(R_Utility.R_GetStreamingContext("CTENANT_ID"), String)

            llRtn = loCls.GetTenantPropertyList(lcProperty, lcTenant)

            If llRtn IsNot Nothing Then
                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPM00200StreamDTO)(llRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetTenantPropertyList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function
    Public Function GetTenantDocList() As Message Implements IBPM00200StreamingService.GetTenantDocList
        Dim loEx As New R_Exception
        Dim loCls As New BPM00200CLS()
        Dim llRtn As List(Of BPM00200StreamDTO)
        Dim loMsg As Message = Nothing

        Dim lcProperty As String = ""
        Dim lcTenant As String = ""

        Try

            lcProperty = CType(R_Utility.R_GetStreamingContext("CPROPERTY_ID"), String)
            lcTenant = CType(R_Utility.R_GetStreamingContext("CTENANT_ID"), String)

            llRtn = loCls.GetTenantDocList(lcProperty, lcTenant)

            If llRtn IsNot Nothing Then
                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPM00200StreamDTO)(llRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetTenantDocList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function
    Public Function GetCmbProperty() As Message Implements IBPM00200StreamingService.GetCmbProperty
        Dim loEx As New R_Exception
        Dim loCls As New BPM00200CLS()
        Dim llRtn As List(Of BPM00200StreamDTO)
        Dim loMsg As Message = Nothing
        ' Unlike the tenant lists, the combo lookup sends its filters inside a BPM00200DTO,
        ' filling only CCOMPANY_ID and CUSER_ID from the context.
        Dim loDTO As New BPM00200DTO

        Try

            loDTO.CCOMPANY_ID = CType(R_Utility.R_GetStreamingContext("CCOMPANY_ID"), String)
            loDTO.CUSER_ID = CType(R_Utility.R_GetStreamingContext("CUSER_ID"), String)

            llRtn = loCls.GetCmbProperty(loDTO)

            If llRtn IsNot Nothing Then
                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPM00200StreamDTO)(llRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetCmbProperty")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function
End Class
