Imports System.Globalization
Imports R_Common
Imports R_FrontEnd
Imports NorroFen
Imports BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef

Namespace BIMASAKTI_LookUp
    ''' <summary>
    ''' Dates between the screens and the server, which keeps them as text (yyyyMMdd, HH:mm), and the
    ''' geography combos (country, state, city) through the lookup service.
    ''' </summary>
    Public Module Common
        Private ReadOnly _Formats As String() = {"yyyyMMdd", "HH:mm", "yyyyMMdd HH:mm:ss", "yyyyMMdd", "HH:mm",
                                                 "yyyyMMdd HH:mm", "yyyyMMdd HH:mm:ss.fff", "ddMMyyyy"}
        Private ReadOnly _ParseFormats As String() = {"yyyyMMdd HH:mm:ss.fff", "yyyyMMdd HH:mm:ss", "yyyyMMdd HH:mm", "yyyyMMdd",
                                                      "HH:mm:ss", "HH:mm", "yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd"}

        ''' <summary>The date as text in the given form; no date gives "".</summary>
        Public Function setStringFromDateTime(pdDate As Date?, Optional peFormat As DateTimeFormat = DateTimeFormat.DateChar8) As String
            If Not pdDate.HasValue Then Return ""
            Return pdDate.Value.ToString(_Formats(peFormat), CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The date in server text (yyyyMMdd, with or without time, or a time HH:mm); blank or unreadable text gives Nothing.</summary>
        Public Function setDateTimeFromString(pcDate As String) As Date?
            Dim ldDate As Date
            If String.IsNullOrWhiteSpace(pcDate) Then Return Nothing
            If Date.TryParseExact(pcDate.Trim, _ParseFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, ldDate) Then Return ldDate
            Return Nothing
        End Function

        ''' <summary>Server date text shown in the user's culture (short date, with the time when it has one); other text stays as it is.</summary>
        Public Function setDisplayDateTime(pcDate As String) As String
            Dim ldDate As Date? = setDateTimeFromString(pcDate)
            If Not ldDate.HasValue Then Return pcDate
            Return If(pcDate.Trim.Length > 8 AndAlso ldDate.Value.TimeOfDay <> TimeSpan.Zero, ldDate.Value.ToString("g"), ldDate.Value.ToShortDateString())
        End Function

        ''' <summary>
        ''' The places under poParam._CCODE (_LWITH_CHILD, e.g. the states of a country) or the place itself,
        ''' as code and name for a combo.
        ''' </summary>
        Public Function RFT_GET_GSB_GEOGRAPHY_INFO(poParam As ParameterDTO) As List(Of cmbBoxDTO)
            Dim loClient As BIMASAKTI_LookUpStreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBIMASAKTI_LookUpStreamingService, BIMASAKTI_LookUpStreamingServiceClient)(e_ServiceClientType.StreamingServiceClient, LookupForm.C_ServiceNamePublicStreaming)
            Dim loEx As New R_Exception
            Dim loRtn As New List(Of cmbBoxDTO)
            Try
                R_Utility.R_SetStreamingContext("CCODE", poParam._CCODE)
                R_Utility.R_SetStreamingContext("CLANG_ID", poParam._CLANG_ID)
                R_Utility.R_SetStreamingContext("LWITH_CHILD", poParam._LWITH_CHILD)
                Dim loMsg As ServiceModel.Channels.Message = loClient.RFT_GET_GSB_GEOGRAPHY_INFO()
                Dim loItems = R_Utility.R_CombineData(Of RFT_GET_GSB_GEOGRAPHY_INFODTO)(R_StreamUtility(Of Byte()).ReadFromMessage(loMsg))
                loMsg.Close()
                For Each loItem As RFT_GET_GSB_GEOGRAPHY_INFODTO In loItems
                    loRtn.Add(New cmbBoxDTO With {._CCODE = loItem.CCODE, ._CDESC = loItem.CNAME})
                Next
                loClient.Close()
            Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
                loEx.ErrorList.AddRange(ex.Detail.Exceptions)
            Catch ex As Exception
                loEx.Add(ex)
            End Try
            loEx.ThrowExceptionIfErrors()
            Return loRtn
        End Function
    End Module
End Namespace
