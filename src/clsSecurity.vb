Imports System.Data
Imports System.Data.SqlServerCe
Imports System.Security.Cryptography
Imports System.Text

Public Class clsSecurity
    ''' <summary>
    ''' Replaced by each testConexion call; it stays open after a successful test and is closed
    ''' after a failed one.
    ''' </summary>
    Public __cnn As SqlCeConnection
    Public __query As String = ""

    ''' <summary>
    ''' Its ASCII bytes form the TripleDES IV for both encryption and decryption, so it must encode
    ''' to 8 bytes, the cipher's block size.
    ''' </summary>
    Private key_security As String = "XXXXXXXX"


    ''' <summary>
    ''' True only if the connection opens and the usuarios table can be read; any exception,
    ''' including a missing table, gives False.
    ''' </summary>
    Public Function testConexion(ByVal _cadena As String) As Boolean
        Try
            __cnn = New SqlCeConnection(_cadena)
            Dim _oDaT As SqlCeDataAdapter
            Dim _oDT As New DataTable
            If __cnn.State = ConnectionState.Closed Then
                __cnn.Open()
            End If

            __query = "SELECT * FROM usuarios"
            _oDaT = New SqlCeDataAdapter(__query, __cnn)
            _oDaT.Fill(_oDT)

            testConexion = True
        Catch ex As Exception
            testConexion = False
            If __cnn IsNot Nothing Then
                __cnn.Close()
            End If
        End Try
    End Function

    Public Function Encriptar(Input As String) As String
        Dim TDESIV As Byte() = System.Text.Encoding.ASCII.GetBytes(key_security)
        Dim TDESKey As Byte() = Convert.FromBase64String("REPLACE_WITH_BASE64_KEY")
        Dim inputBuffer As Byte() = System.Text.Encoding.UTF8.GetBytes(Input)
        Dim TDES As TripleDESCryptoServiceProvider = New TripleDESCryptoServiceProvider()
        TDES.Key = TDESKey
        TDES.IV = TDESIV
        ' TripleDESCryptoServiceProvider defaults to CBC mode with PKCS7 padding; the result is
        ' Base64 so it can be stored as text.
        Return Convert.ToBase64String(TDES.CreateEncryptor().TransformFinalBlock(inputBuffer, 0, inputBuffer.Length))
    End Function
    Public Function Desencriptar(Input As String) As String
        Try
            Dim TDESIV As Byte() = System.Text.Encoding.ASCII.GetBytes(key_security)
            Dim TDESKey As Byte() = Convert.FromBase64String("REPLACE_WITH_BASE64_KEY")
            Dim inputBuffer As Byte() = Convert.FromBase64String(Input)
            Dim TDES As TripleDESCryptoServiceProvider = New TripleDESCryptoServiceProvider()
            TDES.Key = TDESKey
            TDES.IV = TDESIV
            Return System.Text.Encoding.UTF8.GetString(TDES.CreateDecryptor().TransformFinalBlock(inputBuffer, 0, inputBuffer.Length))
        Catch ex As Exception
            ' Any failure, such as malformed Base64 or a padding error from a different key,
            ' yields an empty string, which looks the same as decrypting an empty plaintext.
            Return ""
        End Try
    End Function
End Class
