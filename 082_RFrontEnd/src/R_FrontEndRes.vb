Imports System.Resources
Imports System.Reflection

''' <summary>The framework's own captions and messages, and the screens' labels by resource id.</summary>
Friend Class R_FrontEndRes
    Friend Shared Function _GetMessage(pcId As String) As String
        Return R_Utility.R_GetMessage(GetType(R_FrontEndRes), pcId, R_GlobalVar.CultureUI)
    End Function

    Friend Shared Function _Error(pcId As String) As R_Exception
        Dim loEx As New R_Exception
        loEx.Add(pcId, _GetMessage(pcId))
        Return loEx
    End Function

    ''' <summary>
    ''' The resources of a screen: the Resources_Dummy_Class of the part named after the
    ''' screen's namespace plus "Resources" (GSM04300Front -> GSM04300FrontResources).
    ''' </summary>
    Friend Shared Function _FindResources(poFormType As Type) As Type
        Dim lcRoot As String = poFormType.Namespace.Split("."c)(0)
        For Each lcName As String In {lcRoot & "Resources", lcRoot & "_Resources", poFormType.Namespace & "." & lcRoot & "Resources"}
            Dim loType As Type = Nothing
            For Each loAsm As Assembly In AppDomain.CurrentDomain.GetAssemblies()
                loType = loAsm.GetType(lcName & ".Resources_Dummy_Class", False)
                If loType IsNot Nothing Then Return loType
            Next
            Try
                loType = Assembly.Load(lcName).GetType(lcName & ".Resources_Dummy_Class", False)
            Catch ex As Exception
            End Try
            If loType IsNot Nothing Then Return loType
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The standard caption of a record button (R_Add, R_Edit, R_Delete, R_Save, R_Cancel) that its screen's resources
    ''' give no text: one that shows nothing or its design name (its type and a number); otherwise Nothing.
    ''' </summary>
    Friend Shared Function _ButtonCaption(poControl As Control) As String
        Dim lcType As String = poControl.GetType().Name
        If Not {GetType(R_Add), GetType(R_Edit), GetType(R_Delete), GetType(R_Save), GetType(R_Cancel)}.Contains(poControl.GetType()) Then Return Nothing
        If poControl.Text <> "" AndAlso Not poControl.Text.StartsWith(lcType) Then Return Nothing
        Return _GetMessage(lcType)
    End Function

    ''' <summary>The text of pcId in the screen's resources, or Nothing when there is none.</summary>
    Friend Shared Function _GetText(poResType As Type, pcId As String) As String
        If poResType Is Nothing OrElse String.IsNullOrWhiteSpace(pcId) Then Return Nothing
        Try
            Dim lcNs As String = poResType.Namespace
            Return New ResourceManager(lcNs & "." & lcNs.ToLower() & "_msgrsc", poResType.Assembly) With {.IgnoreCase = True}.GetString(pcId, R_GlobalVar.CultureUI)
        Catch ex As MissingManifestResourceException
            Return Nothing
        End Try
    End Function
End Class
