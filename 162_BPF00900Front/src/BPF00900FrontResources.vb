Namespace Global.BPF00900FrontResources
    ''' <summary>
    ''' Marks the resources of BPF00900 (embedded in this assembly) for R_GetMessage and R_FrontEnd.
    ''' </summary>
    Public Class Resources_Dummy_Class
    End Class
End Namespace
