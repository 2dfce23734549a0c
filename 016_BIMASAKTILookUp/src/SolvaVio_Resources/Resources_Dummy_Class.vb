Namespace SolvaVio_Resources
    ''' <summary>
    ''' Names the lookup's resources (SolvaVio_Resources.solvavio_resources_msgrsc) to R_Utility.R_GetMessage; it has no members.
    ''' </summary>
    Public Class Resources_Dummy_Class
    End Class
End Namespace
