' Keeps four separate name/value dictionaries in the logical call context, one for each
' eContextType, so values set during a call travel with the logical flow of that call instead of
' being passed as arguments. Each dictionary is stored in a slot named by its enum member's text.
' The message inspector reuses that same text as the WCF header name. For each kind, a
' whole-dictionary setter replaces the slot. A keyed setter reads the current dictionary, creates
' it if absent, adds or overwrites one entry and stores it back, and the getters read the slot.
' The access token is different: it is a shared field, so the whole process sees one value.
Imports System.Runtime.Remoting.Messaging
Imports System.ServiceModel.Channels
Imports R_Common

Namespace R_Common
Public Class R_Context
    '    _AccessToken karena "header" timpa header
    '    solusinya: AccessToken dipindah ke global var
    Public Shared _AccessToken As String = ""

    ''' <summary>
    ''' Names of well-known entries; _GetKey turns each one into its dictionary key string.
    ''' </summary>
    Public Enum eContextKey
        EncryptKey
    End Enum

    ''' <summary>
    ''' Each member's name is both the call-context slot name and the message header name, so
    ''' renaming a member changes what is stored, sent and looked for in replies.
    ''' </summary>
    Public Enum eContextType
        R_InternalContext
        R_CustomContext
        R_StreamingContext
        R_ServerContext
    End Enum

    ''' <summary>
    ''' Returns the empty string for any member without a case, so a new enum member needs a branch
    ''' here.
    ''' </summary>
    Public Shared Function _GetKey(peKey As eContextKey) As String
        Dim lcKey As String = String.Empty

        Select Case peKey
            Case eContextKey.EncryptKey
                lcKey = "_ENCRYPTKEY"
        End Select

        Return lcKey
    End Function

    ''' <summary>
    ''' Replaces the whole internal dictionary; storing Nothing makes both internal getters return
    ''' Nothing afterwards.
    ''' </summary>
    Public Shared Sub _SetInternalContext(poData As Dictionary(Of String, Object))
        CallContext.LogicalSetData(eContextType.R_InternalContext.ToString(), poData)
    End Sub

    Public Shared Sub _SetInternalContext(pcKey As String, poObject As Object)
        ' The existing dictionary is changed in place and then stored again under the same slot,
        ' so setting a key twice keeps the last value.
        Dim loInternalData As Dictionary(Of String, Object) = _GetInternalContext()
        If loInternalData Is Nothing Then loInternalData = New Dictionary(Of String, Object)

        If Not loInternalData.ContainsKey(pcKey) Then
            loInternalData.Add(pcKey, poObject)
        Else
            loInternalData(pcKey) = poObject
        End If

        CallContext.LogicalSetData(eContextType.R_InternalContext.ToString(), loInternalData)
    End Sub

    Friend Shared Function _GetInternalContext() As Dictionary(Of String, Object)
        Dim llResult As Dictionary(Of String, Object)

        llResult = CType(CallContext.LogicalGetData(eContextType.R_InternalContext.ToString()), Dictionary(Of String, Object))

        Return llResult
    End Function

    ''' <summary>
    ''' Returns Nothing only when no dictionary has been stored; when a dictionary exists but lacks
    ''' pcKey, the Dictionary indexer throws KeyNotFoundException.
    ''' </summary>
    Public Shared Function _GetInternalContext(pcKey As String) As Object
        Dim loInternalData As Dictionary(Of String, Object) = _GetInternalContext()

        If loInternalData Is Nothing Then
            Return Nothing
        Else
            Return loInternalData(pcKey)
        End If

    End Function


    ''' <summary>
    ''' Custom context is both sent by the client inspector and replaced wholesale from a reply, so
    ''' entries set here can be overwritten by the server's copy after a call.
    ''' </summary>
    Public Shared Sub R_SetContext(poData As Dictionary(Of String, Object))
        CallContext.LogicalSetData(eContextType.R_CustomContext.ToString(), poData)
    End Sub

    Public Shared Sub R_SetContext(pcKey As String, poObject As Object)
        Dim loInternalData As Dictionary(Of String, Object) = R_GetContext()
        If loInternalData Is Nothing Then loInternalData = New Dictionary(Of String, Object)

        If Not loInternalData.ContainsKey(pcKey) Then
            loInternalData.Add(pcKey, poObject)
        Else
            loInternalData(pcKey) = poObject
        End If

        CallContext.LogicalSetData(eContextType.R_CustomContext.ToString(), loInternalData)
    End Sub

    Public Shared Function R_GetContext() As Dictionary(Of String, Object)
        Dim llResult As Dictionary(Of String, Object)

        llResult = CType(CallContext.LogicalGetData(eContextType.R_CustomContext.ToString()), Dictionary(Of String, Object))

        Return llResult
    End Function

    ''' <summary>
    ''' Same missing-key rule as _GetInternalContext(pcKey): Nothing without a dictionary,
    ''' KeyNotFoundException without the key.
    ''' </summary>
    Public Shared Function R_GetContext(pcKey As String) As Object
        Dim loInternalData As Dictionary(Of String, Object) = R_GetContext()

        If loInternalData Is Nothing Then
            Return Nothing
        Else
            Return loInternalData(pcKey)
        End If

    End Function


    Public Shared Sub R_SetStreamingContext(poData As Dictionary(Of String, Object))
        CallContext.LogicalSetData(eContextType.R_StreamingContext.ToString(), poData)
    End Sub

    ''' <summary>
    ''' Friend, as are both streaming getters, so code outside this assembly can only replace the
    ''' whole streaming dictionary.
    ''' </summary>
    Friend Shared Sub R_SetStreamingContext(pcKey As String, poObject As Object)
        Dim loInternalData As Dictionary(Of String, Object) = R_GetStreamingContext()
        If loInternalData Is Nothing Then loInternalData = New Dictionary(Of String, Object)

        If Not loInternalData.ContainsKey(pcKey) Then
            loInternalData.Add(pcKey, poObject)
        Else
            loInternalData(pcKey) = poObject
        End If

        CallContext.LogicalSetData(eContextType.R_StreamingContext.ToString(), loInternalData)
    End Sub

    Friend Shared Function R_GetStreamingContext() As Dictionary(Of String, Object)
        Dim llResult As Dictionary(Of String, Object)

        llResult = CType(CallContext.LogicalGetData(eContextType.R_StreamingContext.ToString()), Dictionary(Of String, Object))

        Return llResult
    End Function

    Friend Shared Function R_GetStreamingContext(pcKey As String) As Object
        Dim loInternalData As Dictionary(Of String, Object) = R_GetStreamingContext()

        If loInternalData Is Nothing Then
            Return Nothing
        Else
            Return loInternalData(pcKey)
        End If

    End Function


    ''' <summary>
    ''' Friend; the inspector uses it to replace the server dictionary with the one read from a
    ''' reply header.
    ''' </summary>
    Friend Shared Sub _SetServerContext(poData As Dictionary(Of String, Object))
        CallContext.LogicalSetData(eContextType.R_ServerContext.ToString(), poData)
    End Sub

    Public Shared Sub _SetServerContext(pcKey As String, poObject As Object)
        Dim loInternalData As Dictionary(Of String, Object) = _GetServerContext()
        If loInternalData Is Nothing Then loInternalData = New Dictionary(Of String, Object)

        ' Decryption happens on every set of the key, the first and any later one.
        ' Match ignores surrounding spaces and case, so " _encryptkey" also triggers
        ' decryption.
        If pcKey.Trim.Equals(_GetKey(eContextKey.EncryptKey), StringComparison.InvariantCultureIgnoreCase) Then
            ' For the encryption key entry, poObject must be a String array with at least two
            ' elements; anything else fails the cast or the index.
            Dim lcKey() As String = CType(poObject, String())
            ' Element 1 is decrypted first with a fixed key, and that result is the key for
            ' decrypting element 0. The decrypted text of element 0 is what gets stored.
            poObject = R_Utility.Decrypt(lcKey(0), R_Utility.Decrypt(lcKey(1), "YOUR_DECRYPTION_KEY"))
        End If

        ' The entry is stored under pcKey as given, not trimmed, so a padded key such as "
        ' _encryptkey" lands apart from "_ENCRYPTKEY".
        If Not loInternalData.ContainsKey(pcKey) Then
            loInternalData.Add(pcKey, poObject)
        Else
            loInternalData(pcKey) = poObject
        End If

        CallContext.LogicalSetData(eContextType.R_ServerContext.ToString(), loInternalData)
    End Sub

    Public Shared Function _GetServerContext() As Dictionary(Of String, Object)
        Dim llResult As Dictionary(Of String, Object)

        llResult = CType(CallContext.LogicalGetData(eContextType.R_ServerContext.ToString()), Dictionary(Of String, Object))

        Return llResult
    End Function

    ''' <summary>
    ''' Throws KeyNotFoundException, like the other keyed getters, when the dictionary exists but
    ''' lacks pcKey.
    ''' </summary>
    Public Shared Function _GetServerContext(pcKey As String) As Object
        Dim loInternalData As Dictionary(Of String, Object) = _GetServerContext()

        If loInternalData Is Nothing Then
            Return Nothing
        Else
            Return loInternalData(pcKey)
        End If

    End Function
End Class
End Namespace
