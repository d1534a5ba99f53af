' Stand-in for the outside Encryption library that frmReg uses: Data, Symmetric and Hash,
' with real AES (Rijndael, 128-bit blocks) from System.Security.Cryptography.
Imports System.Security.Cryptography
Imports System.Text

Namespace Encryption

    ''' <summary>Bytes with text and hex views.</summary>
    Public Class Data
        Public Bytes As Byte() = New Byte() {}

        Public Sub New()
        End Sub

        Public Sub New(ByVal text As String)
            Bytes = Encoding.UTF8.GetBytes(text)
        End Sub

        Public Sub New(ByVal b As Byte())
            Bytes = b
        End Sub

        Public Property Hex() As String
            Get
                Return BitConverter.ToString(Bytes).Replace("-", "")
            End Get
            Set(ByVal value As String)
                Dim b(value.Length \ 2 - 1) As Byte
                For i As Integer = 0 To b.Length - 1
                    b(i) = Convert.ToByte(value.Substring(i * 2, 2), 16)
                Next
                Bytes = b
            End Set
        End Property

        Public Function ToHex() As String
            Return Hex
        End Function

        Public Overrides Function ToString() As String
            Return Encoding.UTF8.GetString(Bytes)
        End Function
    End Class

    Public Class Symmetric
        Public Enum Provider
            Rijndael
        End Enum

        Private ReadOnly _useDefaultIV As Boolean

        Public Sub New(ByVal p As Provider, Optional ByVal useDefaultInitializationVector As Boolean = True)
            _useDefaultIV = useDefaultInitializationVector
        End Sub

        ''' <summary>The key is cut or zero-padded to the nearest legal AES key size (16, 24 or 32 bytes).</summary>
        Private Function MakeAes(ByVal key As Data) As Aes
            Dim aes As Aes = Aes.Create()
            Dim size As Integer = If(key.Bytes.Length <= 16, 16, If(key.Bytes.Length <= 24, 24, 32))
            Dim k(size - 1) As Byte
            Array.Copy(key.Bytes, k, Math.Min(size, key.Bytes.Length))
            aes.Key = k
            If _useDefaultIV Then aes.IV = New Byte(15) {}
            Return aes
        End Function

        Public Function Encrypt(ByVal d As Data, ByVal key As Data) As Data
            Using aes As Aes = MakeAes(key)
                Dim body As Byte() = aes.CreateEncryptor().TransformFinalBlock(d.Bytes, 0, d.Bytes.Length)
                If _useDefaultIV Then Return New Data(body)
                ' A random vector travels in front of the cipher text.
                Dim all(aes.IV.Length + body.Length - 1) As Byte
                aes.IV.CopyTo(all, 0)
                body.CopyTo(all, aes.IV.Length)
                Return New Data(all)
            End Using
        End Function

        Public Function Decrypt(ByVal d As Data, ByVal key As Data) As Data
            Using aes As Aes = MakeAes(key)
                Dim start As Integer = 0
                If Not _useDefaultIV Then
                    Dim iv(15) As Byte
                    Array.Copy(d.Bytes, iv, 16)
                    aes.IV = iv
                    start = 16
                End If
                Return New Data(aes.CreateDecryptor().TransformFinalBlock(d.Bytes, start, d.Bytes.Length - start))
            End Using
        End Function
    End Class

    Public Class Hash
        Public Enum Provider
            SHA512
        End Enum

        Public Sub New(ByVal p As Provider)
        End Sub
    End Class

End Namespace
