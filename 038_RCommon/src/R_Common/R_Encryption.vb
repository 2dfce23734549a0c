Imports System.Security.Cryptography
Imports System.Text

Namespace R_Common.Encryption
    ''' <summary>
    ''' Bytes to encrypt or hash; text goes in and out as UTF-8, and Hex is the upper-case hex form.
    ''' </summary>
    Public Class Data
        Public Property Bytes As Byte() = {}

        Public Sub New()
        End Sub

        Public Sub New(pcText As String)
            Bytes = Encoding.UTF8.GetBytes(pcText)
        End Sub

        Public Sub New(pbBytes As Byte())
            Bytes = pbBytes
        End Sub

        Public Property Hex As String
            Get
                Return BitConverter.ToString(Bytes).Replace("-", "")
            End Get
            Set(value As String)
                Bytes = Enumerable.Range(0, value.Length \ 2).Select(Function(i) Convert.ToByte(value.Substring(i * 2, 2), 16)).ToArray()
            End Set
        End Property

        Public Function ToHex() As String
            Return Hex
        End Function

        Public Overrides Function ToString() As String
            Return Encoding.UTF8.GetString(Bytes)
        End Function
    End Class

    ''' <summary>
    ''' Symmetric encryption; the key bytes are fitted to a Rijndael key size of 16, 24 or 32 bytes
    ''' (cut, or padded with zeros).
    ''' </summary>
    Public Class Symmetric
        Public Enum Provider
            Rijndael
        End Enum

        Private ReadOnly loAlgorithm As SymmetricAlgorithm

        ''' <summary>
        ''' With plUseDefaultIV the initialization vector is all zeros, so the same key decrypts in
        ''' any instance; otherwise this instance keeps its own random one.
        ''' </summary>
        Public Sub New(peProvider As Provider, plUseDefaultIV As Boolean)
            loAlgorithm = New RijndaelManaged()
            If plUseDefaultIV Then loAlgorithm.IV = New Byte(loAlgorithm.BlockSize \ 8 - 1) {}
        End Sub

        Private Function _Run(poTransform As ICryptoTransform, pbBytes As Byte()) As Data
            Using poTransform
                Return New Data(poTransform.TransformFinalBlock(pbBytes, 0, pbBytes.Length))
            End Using
        End Function

        Private Sub _SetKey(poKey As Data)
            Dim lnLength As Integer = poKey.Bytes.Length
            Dim lbKey(If(lnLength <= 16, 16, If(lnLength <= 24, 24, 32)) - 1) As Byte
            Array.Copy(poKey.Bytes, lbKey, Math.Min(lbKey.Length, lnLength))
            loAlgorithm.Key = lbKey
        End Sub

        Public Function Encrypt(poData As Data, poKey As Data) As Data
            _SetKey(poKey)
            Return _Run(loAlgorithm.CreateEncryptor(), poData.Bytes)
        End Function

        Public Function Decrypt(poData As Data, poKey As Data) As Data
            _SetKey(poKey)
            Return _Run(loAlgorithm.CreateDecryptor(), poData.Bytes)
        End Function
    End Class

    ''' <summary>
    ''' One-way hash of the data followed by the salt.
    ''' </summary>
    Public Class Hash
        Public Enum Provider
            MD5
        End Enum

        Private ReadOnly loAlgorithm As HashAlgorithm

        Public Sub New(peProvider As Provider)
            loAlgorithm = MD5.Create()
        End Sub

        Public Function Calculate(poData As Data, poSalt As Data) As Data
            Return New Data(loAlgorithm.ComputeHash(poData.Bytes.Concat(poSalt.Bytes).ToArray()))
        End Function
    End Class
End Namespace
