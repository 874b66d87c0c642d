Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Reversible encryption of the short texts kept in the data file that must not be stored in
''' clear, such as the mobile app password: AES with a random IV, stored as Base64 (IV then
''' cipher text), short enough for the Preferences field.
''' </summary>
Friend Class utlGXEncryption

#Region "Declarations"

    Private Const mcstrPassPhrase As String = "MELRAREN.utlGXEncryption"
    Private Shared ReadOnly mbytSalt As Byte() = Encoding.UTF8.GetBytes("AppPassword")
    Private Const mcintIterations As Integer = 1000

#End Region

#Region "Methods"

    Public Shared Function EncryptString(ByVal strText As String) As String
        If String.IsNullOrEmpty(strText) Then Return String.Empty

        Using objAes As Aes = CreateAes()
            objAes.GenerateIV()
            Using objEncryptor As ICryptoTransform = objAes.CreateEncryptor()
                Dim bytPlain As Byte() = Encoding.UTF8.GetBytes(strText)
                Dim bytCipher As Byte() = objEncryptor.TransformFinalBlock(bytPlain, 0, bytPlain.Length)
                Dim bytAll(objAes.IV.Length + bytCipher.Length - 1) As Byte

                objAes.IV.CopyTo(bytAll, 0)
                bytCipher.CopyTo(bytAll, objAes.IV.Length)
                Return Convert.ToBase64String(bytAll)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The text EncryptString encrypted; empty for an empty or unreadable value.
    ''' </summary>
    Public Shared Function DecryptString(ByVal strEncrypted As String) As String
        If String.IsNullOrEmpty(strEncrypted) Then Return String.Empty

        Try
            Dim bytAll As Byte() = Convert.FromBase64String(strEncrypted)

            Using objAes As Aes = CreateAes()
                Dim bytIV(objAes.BlockSize \ 8 - 1) As Byte

                Array.Copy(bytAll, bytIV, bytIV.Length)
                objAes.IV = bytIV
                Using objDecryptor As ICryptoTransform = objAes.CreateDecryptor()
                    Return Encoding.UTF8.GetString(objDecryptor.TransformFinalBlock(bytAll, bytIV.Length, bytAll.Length - bytIV.Length))
                End Using
            End Using
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    Private Shared Function CreateAes() As Aes
        Dim objAes As Aes = Aes.Create()

        Using objKey As New Rfc2898DeriveBytes(mcstrPassPhrase, mbytSalt, mcintIterations)
            objAes.Key = objKey.GetBytes(32)
        End Using

        Return objAes
    End Function

#End Region

End Class
