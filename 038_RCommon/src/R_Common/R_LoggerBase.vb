' Wraps a log4net logger bound to a caller's type and offers Error, Debug and Info methods. Plain
' messages go straight to the logger. Exception overloads unpack an R_Exception into one line per
' error, formatted "[ErrNo] ErrDescp", each followed by indented "[detail ErrNo] ErrDescp" lines
' for its details. Other exceptions log only their Message. The Log property can swap the logger
' after construction, and every method writes through that property.
Imports log4net

Namespace R_Common
Public Class R_LoggerBase
    Dim m_Log As ILog

    ''' <summary>
    ''' Private, so callers must pass a type, and that type picks the log4net logger.
    ''' </summary>
    Private Sub New()
        ' constructor kosong gak bisa diakses
    End Sub

    Public Sub New(ByVal poClassType As Type)
        m_Log = log4net.LogManager.GetLogger(poClassType)
    End Sub

    Public Property Log As ILog
        Get
            Return m_Log
        End Get
        Set(ByVal poLogger As ILog)
            m_Log = poLogger
        End Set
    End Property


    Public Sub [Error](ByVal msg As String)
        Log.Error(msg)
    End Sub

    ''' <summary>
    ''' For an R_Exception, msg is dropped and log4net gets the exception object itself, not the
    ''' per-error lines that Error(ex) writes.
    ''' </summary>
    Public Sub [Error](ByVal msg As String, ByVal ex As Exception)
        If TypeOf (ex) Is R_Exception Then
            Log.Error(ex)
        Else
            log.Error(msg, ex)
        End If
    End Sub

    ''' <summary>
    ''' Example: an R_Exception holding one error with two details writes three entries: the error
    ''' line, then two detail lines indented by three spaces.
    ''' </summary>
    Public Sub [Error](ByVal ex As Exception)
        Dim loError As R_Error
        Dim loErrDetail As R_ErrorDetail

        If TypeOf (ex) Is R_Exception Then
            For Each loError In CType(ex, R_Exception).ErrorList
                Log.Error("[" & loError.ErrNo.Trim & "] " & loError.ErrDescp.Trim)

                If loError.HasErrorDetail Then
                    For Each loErrDetail In loError.ErrorDetails
                        Log.Error("   [detail " & loErrDetail.ErrNo.Trim & "] " & loErrDetail.ErrDescp.Trim)
                    Next
                End If
            Next
        Else
            log.Error(ex.Message)
        End If
    End Sub

    Public Sub Debug(ByVal msg As String)
        Log.Debug(msg)
    End Sub

    ''' <summary>
    ''' Same line layout as Error(ex), written at Debug level.
    ''' </summary>
    Public Sub Debug(ByVal ex As Exception)
        Dim loError As R_Error
        Dim loErrDetail As R_ErrorDetail

        If TypeOf (ex) Is R_Exception Then
            For Each loError In CType(ex, R_Exception).ErrorList
                Log.Debug("[" & loError.ErrNo.Trim & "] " & loError.ErrDescp.Trim)

                If loError.HasErrorDetail Then
                    For Each loErrDetail In loError.ErrorDetails
                        Log.Debug("   [detail " & loErrDetail.ErrNo.Trim & "] " & loErrDetail.ErrDescp.Trim)
                    Next
                End If
            Next
        Else
            log.Debug(ex.Message)
        End If
    End Sub

    Public Sub Info(ByVal msg As String)
        Log.Info(msg)
    End Sub

    ''' <summary>
    ''' Same line layout as Error(ex), written at Info level.
    ''' </summary>
    Public Sub Info(ByVal ex As Exception)
        Dim loError As R_Error
        Dim loErrDetail As R_ErrorDetail

        If TypeOf (ex) Is R_Exception Then
            For Each loError In CType(ex, R_Exception).ErrorList
                Log.Info("[" & loError.ErrNo.Trim & "] " & loError.ErrDescp.Trim)

                If loError.HasErrorDetail Then
                    For Each loErrDetail In loError.ErrorDetails
                        Log.Info("   [detail " & loErrDetail.ErrNo.Trim & "] " & loErrDetail.ErrDescp.Trim)
                    Next
                End If
            Next
        Else
            log.Info(ex.Message)
        End If
    End Sub

End Class
End Namespace
