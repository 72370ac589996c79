Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Xunit

Public Class UtilsTests

    <Fact>
    Public Sub GetIP4AddressDevuelveUnaDireccionIPv4()
        Dim direccion As IPAddress = IPAddress.Parse(New Utils().GetIP4Address())
        Assert.Equal(AddressFamily.InterNetwork, direccion.AddressFamily)
    End Sub

    <Fact>
    Public Sub OpenFileEjecutaUnArchivoEjecutable()
        Dim carpeta As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim programa As String = Path.Combine(carpeta, "abrir.sh")
        Dim marca As String = Path.Combine(carpeta, "abierto")
        File.WriteAllText(programa, "#!/bin/sh" & vbLf & "touch '" & marca & "'" & vbLf)
        Process.Start("chmod", "+x " & programa).WaitForExit()

        Call New Utils().OpenFile(programa)

        Dim limite As Date = Date.Now.AddSeconds(10)
        While Not File.Exists(marca) AndAlso Date.Now < limite
            Thread.Sleep(100)
        End While
        Assert.True(File.Exists(marca))
    End Sub

    <Fact>
    Public Sub CompletePathRecortaYTerminaEnDiagonal()
        Assert.Equal("C:\temp\", New Utils().CompletePath(" C:\temp "))
        Assert.Equal("C:\temp\", New Utils().CompletePath("C:\temp\ "))
    End Sub

End Class
