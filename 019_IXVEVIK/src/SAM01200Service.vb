Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM01200Back

''' <summary>
''' ISAM01200Service through SAM01200Cls; errors are collected and raised as service faults after the Try.
''' </summary>
Public Class SAM01200Service
    Implements ISAM01200Service

    ''' <summary>
    ''' Relays whatever SAM01200Cls.getSMTP returns for the given company id. If that call fails,
    ''' loRtn stays Nothing until the collected error is raised after the Try.
    ''' </summary>
    Public Function getSMTP(pcCompId As String) As String Implements ISAM01200Service.getSMTP
        Dim loEx As New R_Exception
        Dim loRtn As String = Nothing
        Try
            loRtn = New SAM01200Cls().getSMTP(pcCompId)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function GetUserCompanyCount(pcCompId As String) As Integer Implements ISAM01200Service.GetUserCompanyCount
        Dim loEx As New R_Exception
        ' Assigning Nothing to an Integer stores 0, so a failed GetUserCompanyCount leaves 0 in
        ' loRtn rather than a null.
        Dim loRtn As Integer = Nothing
        Try
            loRtn = New SAM01200Cls().GetUserCompanyCount(pcCompId)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

End Class
