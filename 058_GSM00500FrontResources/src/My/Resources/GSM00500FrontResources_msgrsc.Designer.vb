Option Strict On
Option Explicit On


Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Class GSM00500FrontResources_msgrsc

        Private Shared resourceMan As Global.System.Resources.ResourceManager
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Sub New()
            MyBase.New()
        End Sub

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("GSM00500FrontResources.GSM00500FrontResources_msgrsc", GetType(GSM00500FrontResources_msgrsc).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property _Activate() As String
            Get
                Return ResourceManager.GetString("_Activate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Active() As String
            Get
                Return ResourceManager.GetString("_Active", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _AssignUser() As String
            Get
                Return ResourceManager.GetString("_AssignUser", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Cancel() As String
            Get
                Return ResourceManager.GetString("_Cancel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _cCenterCode() As String
            Get
                Return ResourceManager.GetString("_cCenterCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _cCenterName() As String
            Get
                Return ResourceManager.GetString("_cCenterName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _CenterCode() As String
            Get
                Return ResourceManager.GetString("_CenterCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _CenterName() As String
            Get
                Return ResourceManager.GetString("_CenterName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _cManagerName() As String
            Get
                Return ResourceManager.GetString("_cManagerName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _cNonActiveDate() As String
            Get
                Return ResourceManager.GetString("_cNonActiveDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Company() As String
            Get
                Return ResourceManager.GetString("_Company", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Copy() As String
            Get
                Return ResourceManager.GetString("_Copy", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _CopyUserAssignment() As String
            Get
                Return ResourceManager.GetString("_CopyUserAssignment", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _cParentDept() As String
            Get
                Return ResourceManager.GetString("_cParentDept", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _cParentDeptCode() As String
            Get
                Return ResourceManager.GetString("_cParentDeptCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _cParentDeptName() As String
            Get
                Return ResourceManager.GetString("_cParentDeptName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _cPosition() As String
            Get
                Return ResourceManager.GetString("_cPosition", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _CreateBy() As String
            Get
                Return ResourceManager.GetString("_CreateBy", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _CreateDate() As String
            Get
                Return ResourceManager.GetString("_CreateDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _cUserId() As String
            Get
                Return ResourceManager.GetString("_cUserId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _cUserName() As String
            Get
                Return ResourceManager.GetString("_cUserName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Department() As String
            Get
                Return ResourceManager.GetString("_Department", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _DepartmentCode() As String
            Get
                Return ResourceManager.GetString("_DepartmentCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _DepartmentCode_() As String
            Get
                Return ResourceManager.GetString("_DepartmentCode*", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _DepartmentName() As String
            Get
                Return ResourceManager.GetString("_DepartmentName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _DepartmentName_() As String
            Get
                Return ResourceManager.GetString("_DepartmentName*", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Everyone() As String
            Get
                Return ResourceManager.GetString("_Everyone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _ImportData() As String
            Get
                Return ResourceManager.GetString("_ImportData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _lActive() As String
            Get
                Return ResourceManager.GetString("_lActive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Level() As String
            Get
                Return ResourceManager.GetString("_Level", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Level_() As String
            Get
                Return ResourceManager.GetString("_Level*", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _lEveryone() As String
            Get
                Return ResourceManager.GetString("_lEveryone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Load() As String
            Get
                Return ResourceManager.GetString("_Load", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _LoadDocument() As String
            Get
                Return ResourceManager.GetString("_LoadDocument", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _ManagerName() As String
            Get
                Return ResourceManager.GetString("_ManagerName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Message() As String
            Get
                Return ResourceManager.GetString("_Message", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _msgBox() As String
            Get
                Return ResourceManager.GetString("_msgBox", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _msgProcess() As String
            Get
                Return ResourceManager.GetString("_msgProcess", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Multiple() As String
            Get
                Return ResourceManager.GetString("_Multiple", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _MultipleUserAssignment() As String
            Get
                Return ResourceManager.GetString("_MultipleUserAssignment", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _NonActiveDate() As String
            Get
                Return ResourceManager.GetString("_NonActiveDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _ParentDepartment_() As String
            Get
                Return ResourceManager.GetString("_ParentDepartment*", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Process() As String
            Get
                Return ResourceManager.GetString("_Process", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Property() As String
            Get
                Return ResourceManager.GetString("_Property", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Save() As String
            Get
                Return ResourceManager.GetString("_Save", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _SelectionIncludeChildDepartment() As String
            Get
                Return ResourceManager.GetString("_SelectionIncludeChildDepartment", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _ShowInactive() As String
            Get
                Return ResourceManager.GetString("_ShowInactive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _ShowInactiveData() As String
            Get
                Return ResourceManager.GetString("_ShowInactiveData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _SourceFile() As String
            Get
                Return ResourceManager.GetString("_SourceFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Status() As String
            Get
                Return ResourceManager.GetString("_Status", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _UpdateBy() As String
            Get
                Return ResourceManager.GetString("_UpdateBy", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _UpdateDate() As String
            Get
                Return ResourceManager.GetString("_UpdateDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _UserAssignment() As String
            Get
                Return ResourceManager.GetString("_UserAssignment", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _UserId() As String
            Get
                Return ResourceManager.GetString("_UserId", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _UserName() As String
            Get
                Return ResourceManager.GetString("_UserName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProcessComplete() As String
            Get
                Return ResourceManager.GetString("ProcessComplete", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProcessComplete1() As String
            Get
                Return ResourceManager.GetString("ProcessComplete1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PS001() As String
            Get
                Return ResourceManager.GetString("PS001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PS002() As String
            Get
                Return ResourceManager.GetString("PS002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PS003() As String
            Get
                Return ResourceManager.GetString("PS003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PS004() As String
            Get
                Return ResourceManager.GetString("PS004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PS099() As String
            Get
                Return ResourceManager.GetString("PS099", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSCANNOTUPLOAD() As String
            Get
                Return ResourceManager.GetString("PSCANNOTUPLOAD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSCENTERCD() As String
            Get
                Return ResourceManager.GetString("PSCENTERCD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSDEPTCD() As String
            Get
                Return ResourceManager.GetString("PSDEPTCD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSDEPTNM() As String
            Get
                Return ResourceManager.GetString("PSDEPTNM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSDRAGDROP() As String
            Get
                Return ResourceManager.GetString("PSDRAGDROP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSEMPTY() As String
            Get
                Return ResourceManager.GetString("PSEMPTY", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSMANAGERNM() As String
            Get
                Return ResourceManager.GetString("PSMANAGERNM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSMAXCENTERCD() As String
            Get
                Return ResourceManager.GetString("PSMAXCENTERCD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSMAXDEPTCD() As String
            Get
                Return ResourceManager.GetString("PSMAXDEPTCD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSMAXDEPTNM() As String
            Get
                Return ResourceManager.GetString("PSMAXDEPTNM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSMAXMANAGERNM() As String
            Get
                Return ResourceManager.GetString("PSMAXMANAGERNM", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSNONACTIVEDT() As String
            Get
                Return ResourceManager.GetString("PSNONACTIVEDT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSNORECORD() As String
            Get
                Return ResourceManager.GetString("PSNORECORD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSPARENTDEPTCD() As String
            Get
                Return ResourceManager.GetString("PSPARENTDEPTCD", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSSELECT() As String
            Get
                Return ResourceManager.GetString("PSSELECT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PSUSER() As String
            Get
                Return ResourceManager.GetString("PSUSER", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
