Imports System.IO
Imports System.Text
Imports Xunit

Public Class SecurityTests

    ''' <summary>
    ''' Claro is the exact text that the fixtures firmado.p7m and cifrado.p7m must yield, including
    ''' the trailing line feed, so each comparison fails if that final character is lost.
    ''' </summary>
    Private Shared ReadOnly Claro As String = "Contenido del archivo de prueba" & vbLf

    <Fact>
    Public Sub QuitSignDevuelveElArchivoSinFirma()
        Dim resultado As Byte() = New Security().QuitSign(File.ReadAllBytes(Dato("firmado.p7m")))
        Assert.Equal(Claro, Encoding.UTF8.GetString(resultado))
    End Sub

    <Fact>
    Public Sub QuitSignRechazaUnArchivoSinFirma()
        ' Plain UTF-8 text is not a signed CMS message, so QuitSign must fail. Assert.Throws
        ' requires the exact type Exception, not a subclass, and only the message prefix is
        ' checked.
        Dim ex = Assert.Throws(Of Exception)(Function() New Security().QuitSign(Encoding.UTF8.GetBytes(Claro)))
        Assert.StartsWith("Error en la seguridad del archivo: ", ex.Message)
    End Sub

    <Fact>
    Public Sub QuitCifDescifraConElContenedor()
        Dim seguridad As New Security With {.SecurityContainer = Dato("llave.pfx")}
        Assert.Equal(Claro, Encoding.UTF8.GetString(seguridad.QuitCif(File.ReadAllBytes(Dato("cifrado.p7m")))))
    End Sub

    <Fact>
    Public Sub QuitCifRechazaOtraLlave()
        Dim seguridad As New Security With {.SecurityContainer = Dato("otra.pfx")}
        Dim ex = Assert.Throws(Of Exception)(Function() seguridad.QuitCif(File.ReadAllBytes(Dato("cifrado.p7m"))))
        ' The two spaces before "<" and the exception's type name must appear in the message. This
        ' means a wrong recipient key surfaces as a plain Exception that wraps the
        ' CryptographicException text.
        Assert.StartsWith("Error al quitar cifrado  < System.Security.Cryptography.CryptographicException", ex.Message)
    End Sub

End Class
