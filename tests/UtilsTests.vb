Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

Public Class UtilsTests

    <Fact>
    Public Sub ObtainTicketDevuelveElTicketDeLaSesion()
        Dim ticket As WsCheques.IDTicket = New Utils().ObtainTicket(New WsCheques.WsCheques(), TicketCajero, 1)
        ' The user ID is the one the service knows for TicketCajero. An empty RespuestaID is what
        ' ObtenLogin answers once that user has a session.
        Assert.Equal("T-CAJERO01", ticket.UsrID)
        Assert.Equal("", ticket.RespuestaID)
    End Sub

    ''' <summary>
    ''' Un ticket que el servicio no conoce, y uno conocido pero cifrado con otra clave: el mensaje
    ''' sale en un MessageBox modal, que la prueba cierra, y luego como excepción.
    ''' </summary>
    <Theory>
    <InlineData("DESCONOCIDO" & TicketCajero, "El ticket no es conocido.")>
    <InlineData("CAJERO0100000000000000000000000000000000000000000000000000000000Yb83pBjKuvh3etK5MOY301Q6oIAcb59Fybdh75RcNcgybfZaxLXP98QDBQslHw6o", "El ticket suministrado no es válido o está corrupto")>
    Public Sub ObtainTicketRechazaUnTicketInvalido(ticket As String, mensaje As String)
        Dim cerrados As Integer = 0
        ' ObtainTicket blocks on a modal MessageBox before throwing. A WinForms timer on the same
        ' thread still ticks inside that modal loop. Every 200 ms it closes each form in
        ' Application.OpenForms and counts the closes.
        Using reloj As New Windows.Forms.Timer With {.Interval = 200}
            AddHandler reloj.Tick, Sub()
                                       ' ToList copies the forms first, because closing one
                                       ' removes it from OpenForms while the loop is still
                                       ' running.
                                       For Each ventana As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           ventana.Close()
                                           cerrados += 1
                                       Next
                                   End Sub
            reloj.Start()
            ' ThrowsAny also accepts subclasses of Exception, so only the message text decides the
            ' result here.
            Dim ex = Assert.ThrowsAny(Of Exception)(Function() New Utils().ObtainTicket(New WsCheques.WsCheques(), ticket, 1))
            Assert.Equal(mensaje, ex.Message)
        End Using
        ' Exactly one close must have happened across all ticks. A second dialog, or none, fails
        ' the test.
        Assert.Equal(1, cerrados)
    End Sub

    <Fact>
    Public Sub GetIP4AddressDevuelveUnaDireccionIPv4()
        ' IPAddress.Parse throws on malformed text, and the family check rejects an IPv6 result.
        Dim direccion As IPAddress = IPAddress.Parse(New Utils().GetIP4Address())
        Assert.Equal(AddressFamily.InterNetwork, direccion.AddressFamily)
    End Sub

    <Fact>
    Public Sub OpenFileEjecutaUnArchivoEjecutable()
        Dim carpeta As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim programa As String = Path.Combine(carpeta, "abrir.sh")
        Dim marca As String = Path.Combine(carpeta, "abierto")
        File.WriteAllText(programa, "#!/bin/sh" & vbLf & "touch '" & marca & "'" & vbLf)
        ' The script only creates the marker file. The chmod call ties this test to a host with sh
        ' and chmod.
        Process.Start("chmod", "+x " & programa).WaitForExit()

        Call New Utils().OpenFile(programa)

        ' OpenFile can return before the started program runs. For that reason the test polls
        ' every 100 ms, for at most 10 seconds, until the marker appears.
        Dim limite As Date = Date.Now.AddSeconds(10)
        While Not File.Exists(marca) AndAlso Date.Now < limite
            Thread.Sleep(100)
        End While
        Assert.True(File.Exists(marca))
    End Sub

    <Fact>
    Public Sub CompletePathRecortaYTerminaEnDiagonal()
        ' Surrounding spaces are trimmed, and the result ends in a single backslash whether or not
        ' the input already had one.
        Assert.Equal("C:\temp\", New Utils().CompletePath(" C:\temp "))
        Assert.Equal("C:\temp\", New Utils().CompletePath("C:\temp\ "))
    End Sub

End Class
