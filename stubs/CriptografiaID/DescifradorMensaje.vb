' Stand-in for the outside component CriptografiaID, which no registry serves: the
' DescifradorMensaje members that Security calls, done with the framework's CMS classes
' (SignedCms, EnvelopedCms).
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates

Public Class DescifradorMensaje

    ''' <summary>
    ''' Dónde está la llave del destinatario. RSAArchivo: un archivo PFX con el certificado y su
    ''' llave privada.
    ''' </summary>
    Public Enum TipoDestinatario
        RSAArchivo
    End Enum

    ''' <summary>
    ''' Devuelve el contenido de un archivo firmado (CMS); con verificarFirma comprueba además la
    ''' firma, y con verificarCadena también la cadena del certificado.
    ''' </summary>
    Public Function QuitarFirmaByteArray(archivo As Byte(), ByRef longitud As Long, verificarFirma As Boolean, verificarCadena As Boolean) As Byte()
        Dim firmado As New SignedCms()
        firmado.Decode(archivo)
        If verificarFirma Then firmado.CheckSignature(Not verificarCadena)
        longitud = firmado.ContentInfo.Content.Length
        Return firmado.ContentInfo.Content
    End Function

    ''' <summary>
    ''' Descifra un archivo cifrado (CMS) con el certificado y la llave privada del contenedor.
    ''' </summary>
    Public Function DescifrarByteArray(archivo As Byte(), ByRef longitud As Long, contenedor As String, tipo As TipoDestinatario) As Byte()
        Dim sobre As New EnvelopedCms()
        sobre.Decode(archivo)
        sobre.Decrypt(New X509Certificate2Collection(New X509Certificate2(contenedor, "")))
        longitud = sobre.ContentInfo.Content.Length
        Return sobre.ContentInfo.Content
    End Function

End Class
