Imports System.Runtime.CompilerServices

Namespace HelperStreamExtensionLibrary
    Public Module R_StreamExtension
        ''' <summary>
        ''' Cuts the array into consecutive pieces of piSize items; the last piece is shorter unless
        ''' plPadLastSlice fills it up with default values.
        ''' </summary>
        <Extension()>
        Public Iterator Function Slices(Of T)(poSource As T(), piSize As Integer, plPadLastSlice As Boolean) As IEnumerable(Of T())
            For lnStart As Integer = 0 To poSource.Length - 1 Step piSize
                Dim lnLength As Integer = Math.Min(piSize, poSource.Length - lnStart)
                Dim loSlice(If(plPadLastSlice, piSize, lnLength) - 1) As T
                Array.Copy(poSource, lnStart, loSlice, 0, lnLength)
                Yield loSlice
            Next
        End Function
    End Module
End Namespace

Namespace IExtension
    Public Module R_UtilityExtension
        ''' <summary>
        ''' R_Utility.R_GetChunkData called on the list itself.
        ''' </summary>
        <Extension()>
        Public Function R_GetChunkData(Of T)(poList As List(Of T), piChunkSize As Integer) As IList(Of Byte())
            Return R_Common.R_Utility.R_GetChunkData(poList, piChunkSize)
        End Function
    End Module
End Namespace
