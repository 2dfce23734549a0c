Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class BPI00200FrontResources_msgrsc

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("BPI00200FrontResources.BPI00200FrontResources_msgrsc", GetType(BPI00200FrontResources_msgrsc).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property _Approver() As String
            Get
                Return ResourceManager.GetString("_Approver", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _ByTenant() As String
            Get
                Return ResourceManager.GetString("_ByTenant", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _ByTransactionType() As String
            Get
                Return ResourceManager.GetString("_ByTransactionType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _CreateBy() As String
            Get
                Return ResourceManager.GetString("_CreateBy", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Find() As String
            Get
                Return ResourceManager.GetString("_Find", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _lookupTenant() As String
            Get
                Return ResourceManager.GetString("_lookupTenant", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Property() As String
            Get
                Return ResourceManager.GetString("_Property", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _ReferenceDate() As String
            Get
                Return ResourceManager.GetString("_ReferenceDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _ReferenceNo() As String
            Get
                Return ResourceManager.GetString("_ReferenceNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Tenant() As String
            Get
                Return ResourceManager.GetString("_Tenant", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _Tenant1() As String
            Get
                Return ResourceManager.GetString("_Tenant1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _TenantList() As String
            Get
                Return ResourceManager.GetString("_TenantList", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _TransactionList() As String
            Get
                Return ResourceManager.GetString("_TransactionList", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _TransactionName() As String
            Get
                Return ResourceManager.GetString("_TransactionName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _TransactionType() As String
            Get
                Return ResourceManager.GetString("_TransactionType", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property _TrxStatus() As String
            Get
                Return ResourceManager.GetString("_TrxStatus", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PS001() As String
            Get
                Return ResourceManager.GetString("PS001", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
