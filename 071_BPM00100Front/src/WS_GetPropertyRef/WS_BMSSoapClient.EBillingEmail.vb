' Adds event-based asynchronous support for the WS_SendEmailEBilling SOAP operation to the partial
' WS_BMSSoapClient. WS_SendEmailEBillingAsync packs its sixteen string arguments into an object
' array and hands it, with three cached delegates, to ClientBase.InvokeAsync. InvokeAsync calls
' OnBeginWS_SendEmailEBilling, which unpacks the array by position into the Begin call.
' OnEndWS_SendEmailEBilling wraps the string reply in a one-element array.
' OnWS_SendEmailEBillingCompleted then raises WS_SendEmailEBillingCompleted with that result, any
' error, the cancellation flag and the caller's state.
Option Strict On
Option Explicit On


Namespace WS_GetPropertyRef
    
    Partial Public Class WS_BMSSoapClient
        Inherits System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)
        Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap
        
        ''' <summary>
        ''' The indexes must follow the exact order of the array built in WS_SendEmailEBillingAsync.
        ''' For example, index 13 is MailTo1 and index 15 is UserId, so reordering either side
        ''' silently swaps arguments. Each CType succeeds for a String or Nothing; any other value
        ''' throws InvalidCastException.
        ''' </summary>
        Private Function OnBeginWS_SendEmailEBilling(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0),String)
            Dim CoId As String = CType(inValues(1),String)
            Dim TrGrpId As String = CType(inValues(2),String)
            Dim TenantId As String = CType(inValues(3),String)
            Dim Viracno As String = CType(inValues(4),String)
            Dim TenantName As String = CType(inValues(5),String)
            Dim TotalAmt As String = CType(inValues(6),String)
            Dim UnitSeries As String = CType(inValues(7),String)
            Dim SayId As String = CType(inValues(8),String)
            Dim SayEn As String = CType(inValues(9),String)
            Dim Period As String = CType(inValues(10),String)
            Dim Subject As String = CType(inValues(11),String)
            Dim MailFrom As String = CType(inValues(12),String)
            Dim MailTo1 As String = CType(inValues(13),String)
            Dim MailTo2 As String = CType(inValues(14),String)
            Dim UserId As String = CType(inValues(15),String)
            Return Me.BeginWS_SendEmailEBilling(ProcessId, CoId, TrGrpId, TenantId, Viracno, TenantName, TotalAmt, UnitSeries, SayId, SayEn, Period, Subject, MailFrom, MailTo1, MailTo2, UserId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync expects results as an object array, so the single string reply becomes
        ''' element 0 of e.Results.
        ''' </summary>
        Private Function OnEndWS_SendEmailEBilling(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailEBilling(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' InvokeAsync passes its completion arguments as the untyped state. The event fires only
        ''' if a handler is attached, so an unhandled result, or error, is dropped without notice.
        ''' </summary>
        Private Sub OnWS_SendEmailEBillingCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailEBillingCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendEmailEBillingCompleted(Me, New WS_SendEmailEBillingCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<summary>
        '''Send Mail
        '''</summary>
        Public Overloads Sub WS_SendEmailEBillingAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal TrGrpId As String, ByVal TenantId As String, ByVal Viracno As String, ByVal TenantName As String, ByVal TotalAmt As String, ByVal UnitSeries As String, ByVal SayId As String, ByVal SayEn As String, ByVal Period As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal UserId As String)
            ' This overload passes Nothing as the user state, so a handler cannot tell such calls
            ' apart by UserState.
            Me.WS_SendEmailEBillingAsync(ProcessId, CoId, TrGrpId, TenantId, Viracno, TenantName, TotalAmt, UnitSeries, SayId, SayEn, Period, Subject, MailFrom, MailTo1, MailTo2, UserId, Nothing)
        End Sub
        
        '''<summary>
        '''Send Mail
        '''</summary>
        Public Overloads Sub WS_SendEmailEBillingAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal TrGrpId As String, ByVal TenantId As String, ByVal Viracno As String, ByVal TenantName As String, ByVal TotalAmt As String, ByVal UnitSeries As String, ByVal SayId As String, ByVal SayEn As String, ByVal Period As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal UserId As String, ByVal userState As Object)
            ' Each delegate is created on first use and kept in a field, so later calls reuse the
            ' same instances instead of allocating new ones.
            If (Me.onBeginWS_SendEmailEBillingDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailEBillingDelegate = AddressOf Me.OnBeginWS_SendEmailEBilling
            End If
            If (Me.onEndWS_SendEmailEBillingDelegate Is Nothing) Then
                Me.onEndWS_SendEmailEBillingDelegate = AddressOf Me.OnEndWS_SendEmailEBilling
            End If
            If (Me.onWS_SendEmailEBillingCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailEBillingCompletedDelegate = AddressOf Me.OnWS_SendEmailEBillingCompleted
            End If
            ' The array order here fixes the indexes that OnBeginWS_SendEmailEBilling reads.
            ' userState is returned unchanged in the completed event arguments.
            MyBase.InvokeAsync(Me.onBeginWS_SendEmailEBillingDelegate, New Object() {ProcessId, CoId, TrGrpId, TenantId, Viracno, TenantName, TotalAmt, UnitSeries, SayId, SayEn, Period, Subject, MailFrom, MailTo1, MailTo2, UserId}, Me.onEndWS_SendEmailEBillingDelegate, Me.onWS_SendEmailEBillingCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
