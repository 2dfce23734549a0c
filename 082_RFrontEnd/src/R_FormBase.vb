Imports System.ServiceModel
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("R_Client")>

''' <summary>
''' Base of every screen: a program, pop-up, lookup, detail or docked form. It receives its
''' parameter in R_Init_From_Master, hands results back to the form that opened it, locks
''' records through R_LockUnlock, takes captions from its resources by R_ResourceId and shows
''' errors.
''' </summary>
Public Class R_FormBase
    Inherits Telerik.WinControls.UI.RadForm

    Public Event R_Init_From_Master(poParameter As Object)
    Public Event R_ValidationOpenForm(ByRef plValid As Boolean, ByRef poException As R_Exception)
    Public Event R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean)
    Public Event R_FormClosing(ByRef e As Object)
    Public Event R_Return_From_Detail(poOwnedForm As R_FormBase, pcButtonName As String)
    Public Event R_Return_From_Predefined(poOwnedForm As R_FormBase)

    Public Property R_Components As IContainer
    Public Property R_DockParent As R_FormBase
    Public Property R_DockCollection As New Dictionary(Of Integer, R_DocumentWindow)
    Public Property R_PopupOwner As R_FormBase

    ''' <summary>A popup's owner is the form that opened it, also when that form sits docked in a window.</summary>
    Public Shadows ReadOnly Property Owner As Form
        Get
            Return If(R_PopupOwner, MyBase.Owner)
        End Get
    End Property
    Public Property R_FindWithLock As Boolean

    ''' <summary>The caption of the form's window.</summary>
    Public Property R_HeaderTitle As String
        Get
            Return Text
        End Get
        Set(value As String)
            Text = value
        End Set
    End Property

    Friend _Parameter As Object
    Friend _Access As String = ""
    Friend _PopUpResult As DialogResult?
    Friend _PopUpEntity As Object
    Friend ReadOnly _Conductors As New List(Of R_Conductor)

    ''' <summary>Called by a pop-up on the form that opened it: the pop-up's answer.</summary>
    Public Sub R_SetPopUpResult(peResult As DialogResult)
        _PopUpResult = peResult
    End Sub

    ''' <summary>Called by a pop-up on the form that opened it: the entity it returns.</summary>
    Public Sub R_SetPopUpEntityResult(poEntity As Object)
        _PopUpEntity = poEntity
    End Sub

    Public Sub R_DisplayException(poException As Exception)
        If TypeOf poException Is R_Exception AndAlso Not CType(poException, R_Exception).Haserror Then Exit Sub
        R_RadMessageBox.Show(_ErrorText(poException), R_FrontEndRes._GetMessage("Error"), MessageBoxButtons.OK)
    End Sub

    Public Sub R_CloseProgram()
        If R_DockParent IsNot Nothing AndAlso R_DockParent IsNot Me Then R_DockParent.Close()
        Close()
    End Sub

    Friend Shared Sub _Display(poForm As R_FormBase, poException As Exception)
        If poForm IsNot Nothing Then
            poForm.R_DisplayException(poException)
        Else
            R_RadMessageBox.Show(_ErrorText(poException), R_FrontEndRes._GetMessage("Error"))
        End If
    End Sub

    ''' <summary>Each error of an R_Exception or a service fault on its own line.</summary>
    Friend Shared Function _ErrorText(poException As Exception) As String
        Dim loErrors As List(Of R_Error) = Nothing
        If TypeOf poException Is R_Exception Then loErrors = CType(poException, R_Exception).ErrorList
        If TypeOf poException Is FaultException(Of R_ServiceExceptions) Then loErrors = CType(poException, FaultException(Of R_ServiceExceptions)).Detail.Exceptions
        If loErrors Is Nothing Then Return poException.Message
        Return String.Join(Environment.NewLine, loErrors.Select(Function(e) If(String.IsNullOrEmpty(e.ErrNo), "", e.ErrNo & " - ") & e.ErrDescp))
    End Function

    ''' <summary>Asks the screen to lock or unlock poEntity; False when it refuses.</summary>
    Friend Function _LockUnlock(peLock As R_eLockUnlock, poEntity As Object) As Boolean
        Dim llSuccess As Boolean = True
        RaiseEvent R_LockUnlock(peLock, poEntity, llSuccess)
        Return llSuccess
    End Function

    ''' <summary>Access letters given by the opener, e.g. "A,U,D,P,V"; none given allows all.</summary>
    Friend Function _Allows(pcLetter As String) As Boolean
        Return String.IsNullOrEmpty(_Access) OrElse _Access.Split(","c).Any(Function(a) a.Trim().Equals(pcLetter, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>Opens poTarget as a dialog of this form with a parameter; its answer comes back.</summary>
    Friend Function _OpenDialog(poTarget As R_FormBase, poParameter As Object, pcTitle As String, pcAccess As String) As DialogResult
        _PopUpResult = Nothing
        _PopUpEntity = Nothing
        poTarget._Parameter = poParameter
        poTarget._Access = If(pcAccess, "")
        poTarget.R_PopupOwner = Me
        If Not String.IsNullOrEmpty(pcTitle) Then poTarget.Text = pcTitle
        Dim leResult As DialogResult = poTarget.ShowDialog(Me)
        Return If(_PopUpResult, leResult)
    End Function

    Protected Overrides Sub OnLoad(e As EventArgs)
        Dim llValid As Boolean = True
        Dim loEx As New R_Exception

        _Register(Me)
        For Each loCon As R_Conductor In _Conductors
            loCon._Refresh(True)
        Next
        If Owner Is Nothing AndAlso R_DockParent Is Nothing Then R_GlobalVar.PrgId = [GetType]().Name
        MyBase.OnLoad(e)
        Try
            RaiseEvent R_ValidationOpenForm(llValid, loEx)
            If llValid Then
                RaiseEvent R_Init_From_Master(_Parameter)
                For Each loCon As R_Conductor In _Conductors
                    loCon._OpenDocks(Me)
                Next
                ' A predefined dock joined to no conductor opens with the form that hands in its components.
                If R_Components IsNot Nothing Then
                    For Each loDock In R_Components.Components.OfType(Of R_PredefinedDock)().Where(Function(x) x.R_ConductorSource Is Nothing)
                        loDock._Open(Me)
                    Next
                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        If loEx.Haserror Then R_DisplayException(loEx)
        If Not llValid Then BeginInvoke(New MethodInvoker(AddressOf Close))
    End Sub

    ''' <summary>Joins each control to the conductors it names and gives it its caption.</summary>
    Friend Sub _Register(poParent As Control)
        Dim loRes As Type = R_FrontEndRes._FindResources([GetType]())
        For Each loCtl As Control In poParent.Controls
            For Each lcProp As String In {"R_ConductorSource", "R_ConductorGridSource"}
                Dim loCon As R_Conductor = TryCast(_Prop(loCtl, lcProp), R_Conductor)
                If loCon Is Nothing Then Continue For
                If Not loCon._Controls.Contains(loCtl) Then loCon._Controls.Add(loCtl)
                If Not _Conductors.Contains(loCon) Then _Conductors.Add(loCon)
                If TypeOf loCtl Is R_RadGridView AndAlso TypeOf loCon Is R_ConductorGridBase Then CType(loCon, R_ConductorGridBase)._Gridview = CType(loCtl, R_RadGridView)
            Next
            Dim lcText As String = If(R_FrontEndRes._GetText(loRes, TryCast(_Prop(loCtl, "R_ResourceId"), String)), R_FrontEndRes._ButtonCaption(loCtl))
            If lcText IsNot Nothing Then loCtl.Text = lcText
            If TypeOf loCtl Is R_RadGridView Then CType(loCtl, R_RadGridView)._SetHeaders(loRes)
            _Register(loCtl)
        Next
    End Sub

    Friend Shared Function _Prop(poObj As Object, pcName As String) As Object
        Dim loProp As Reflection.PropertyInfo = poObj.GetType().GetProperty(pcName)
        Return If(loProp Is Nothing, Nothing, loProp.GetValue(poObj, Nothing))
    End Function

    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        Dim loArgs As Object = e
        RaiseEvent R_FormClosing(loArgs)
        MyBase.OnFormClosing(e)
        If e.Cancel Then Exit Sub
        For Each loCon As R_Conductor In _Conductors.Where(Function(c) c.R_Mode = R_Conductor.e_Mode.Edit)
            _LockUnlock(R_eLockUnlock.Unlock, loCon._Entity)
        Next
    End Sub

    Friend Sub _ReturnFromDetail(poForm As R_FormBase, pcButtonName As String)
        RaiseEvent R_Return_From_Detail(poForm, pcButtonName)
    End Sub

    Friend Sub _ReturnFromPredefined(poForm As R_FormBase)
        RaiseEvent R_Return_From_Predefined(poForm)
    End Sub

    ''' <summary>Shows the form again for a new parameter (a docked form whose master moved).</summary>
    Friend Sub _Reinit(poParameter As Object)
        _Parameter = poParameter
        Try
            RaiseEvent R_Init_From_Master(poParameter)
        Catch ex As Exception
            R_DisplayException(ex)
        End Try
    End Sub
End Class
