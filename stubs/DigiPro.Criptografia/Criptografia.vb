' Stand-in for the outside component DigiPro.Criptografia, which no registry serves: the AES and
' SHA2 members that Utils calls, done with the framework's own algorithms.
Imports System.Security.Cryptography
Imports System.Text

Public Class AES

    ''' <summary>
    ''' Descifra AES-CBC con los bytes de la clave y del vector. Si la clave es errónea no devuelve
    ''' texto y deja el motivo en keyBase.
    ''' </summary>
    Public Function Decrypt(datos As Byte(), clave As String, vector As String, ByRef keyBase As String) As Byte()
        Try
            Using algoritmo As SymmetricAlgorithm = System.Security.Cryptography.Aes.Create()
                Using descifrador As ICryptoTransform = algoritmo.CreateDecryptor(Encoding.ASCII.GetBytes(clave), Encoding.ASCII.GetBytes(vector))
                    Return descifrador.TransformFinalBlock(datos, 0, datos.Length)
                End Using
            End Using
        Catch ex As CryptographicException
            keyBase = ex.Message
            Return Nothing
        End Try
    End Function

End Class

Public Class SHA2

    ''' <summary>
    ''' Devuelve el SHA-256 del texto en hexadecimal (64 caracteres).
    ''' </summary>
    Public Function Encrypt(texto As String) As String
        Using algoritmo As SHA256 = SHA256.Create()
            Return BitConverter.ToString(algoritmo.ComputeHash(Encoding.UTF8.GetBytes(texto))).Replace("-", "").ToLowerInvariant()
        End Using
    End Function

End Class
