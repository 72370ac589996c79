Imports System.IO
Imports CrtGeneracionElberio.WsCheques
Imports Xunit

''' <summary>
''' GenerateCII contra el servicio sustituto y sus datos (stubs/WsCheques/Datos.xml): cada prueba usa
''' sus propias fechas, porque el servicio guarda en memoria los estados de los lotes.
''' </summary>
Public Class GenArchivosTests

    Private Shared ReadOnly Imagenes As String = Path.Combine(Raiz, "stubs", "WsCheques", "Imagenes")
    Private ReadOnly Salida As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly Proxy As New WsCheques.WsCheques()
    Private ReadOnly Ticket As IDTicket

    Public Sub New()
        Ticket = New Utils().ObtainTicket(Proxy, TicketCajero, 1)
    End Sub

    <Fact>
    Public Sub GenerateCIIRepartePorArchivoYCierraLosLotes()
        Dim log As String = New GenArchivos(Ticket, Proxy, 1, "040").GenerateCII(1, 1, #12/1/2026#, Imagenes, Salida, 2, 1, "Pesos", 1, #12/9/2026#)

        Assert.Contains("Documentos Procesados 3", log)
        Assert.Equal({"EAI040A1.AI01001", "EAI040A1.AI01002"}, Directory.GetFiles(Salida).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
        ComprobarArchivo("EAI040A1.AI01001", "01000000101040040E1000000120261201",
                         "0900000040000000020000000000175050",
                         ("02000000240202612010401012704018000100012345678900000001001000000000150050", "20261201/0000000101/00000000000000000001"),
                         ("02000000340202612010401012704018000100012345678910000001002000000000025000", "20261201/0000000101/00000000000000000002"))
        ComprobarArchivo("EAI040A1.AI01002", "01000000101040040E1000000220261201",
                         "0900000030000000010000000000007525",
                         ("02000000240202612010401012704018000100098765432100000002001000000000007525", "20261201/0000000102/00000000000000000003"))
        Assert.Equal(3, Proxy.GetDocumentosFecha(Ticket, 1, 1, 1, #12/1/2026#, 10).Tables(0).Rows.Count)
        Assert.Equal("[dbo].[ID_ChequesMenoresUPD] 1,1,'20261201'", File.ReadAllLines(Path.Combine(Raiz, "stubs", "WsCheques", "ejecutados.log")).Last())
    End Sub

    ''' <summary>
    ''' La misma instancia genera antes otro día: el total de su último archivo no pasa al siguiente.
    ''' </summary>
    <Fact>
    Public Sub GenerateCIIExtemporaneosUsaLaFechaDelEquipoYNumeraDesde900()
        Dim generador As New GenArchivos(Ticket, Proxy, 1, "040")
        generador.GenerateCII(1, 1, #12/7/2026#, Imagenes, Salida, 10, 1, "Pesos", 1, #12/7/2026#)
        generador.GenerateCII(1, 2, #12/2/2026#, Imagenes, Salida, 10, 5, "Dólares", 2, #12/15/2026#)

        ComprobarArchivo("EAI040A9.AI15900", "01000000101040040E9000090020261215",
                         "0900000030000000010000000000032010",
                         ("02000000240202612020409012704018000100055500011110000003001000000000032010", "20261202/0000000201/00000000000000000004"))
    End Sub

    <Fact>
    Public Sub GenerateCIISinDocumentosMarcaNoDocMoneda()
        Dim generador As New GenArchivos(Ticket, Proxy, 1, "040")
        Dim ex = Assert.Throws(Of Exception)(Function() generador.GenerateCII(1, 1, #12/3/2026#, Imagenes, Salida, 10, 1, "Pesos", 1, #12/3/2026#))
        Assert.StartsWith("No hay documentos capturados con fecha ", ex.Message)
        Assert.True(generador.NoDocMoneda)
    End Sub

    <Fact>
    Public Sub GenerateCIISinServicioNoRecuperaLosDocumentos()
        Dim sinSesion As New IDTicket With {.UsrID = "SIN-SESION"}
        Dim ex = Assert.Throws(Of Exception)(Function() New GenArchivos(sinSesion, Proxy, 1, "040").GenerateCII(1, 1, #12/1/2026#, Imagenes, Salida, 10, 1, "Pesos", 1, #12/1/2026#))
        Assert.StartsWith("No se pueden recuperar los documentos del día ", ex.Message)
    End Sub

    ''' <summary>
    ''' Primero falla la llamada que bloquea el segundo lote, y luego falta una imagen: las dos veces
    ''' los lotes vuelven a su estado y la ventana de avance se cierra.
    ''' </summary>
    <Fact>
    Public Sub GenerateCIIConUnaImagenFaltanteDevuelveLosLotesASuEstado()
        Dim bloqueo = Assert.Throws(Of Exception)(Function() New GenArchivos(Ticket, New ProxyQueFalla With {.Llamadas = 3}, 1, "040").GenerateCII(1, 1, #12/4/2026#, Imagenes, Salida, 10, 1, "Pesos", 1, #12/4/2026#))
        Assert.StartsWith("Hubo un error al tratar de leer los lotes", bloqueo.Message)
        Assert.Empty(Windows.Forms.Application.OpenForms.OfType(Of frmGenerando)())
        Assert.Equal(2, Proxy.GetDocumentosFecha(Ticket, 1, 1, 1, #12/4/2026#, 2).Tables(0).Rows.Count)

        Dim ex = Assert.Throws(Of Exception)(Function() New GenArchivos(Ticket, Proxy, 1, "040").GenerateCII(1, 1, #12/4/2026#, Imagenes, Salida, 10, 1, "Pesos", 1, #12/4/2026#))
        Assert.StartsWith("Error al intentar manipular el archivo EAI040A1.AI04001", ex.Message)
        Assert.Equal(2, Proxy.GetDocumentosFecha(Ticket, 1, 1, 1, #12/4/2026#, 2).Tables(0).Rows.Count)
    End Sub

    ''' <summary>
    ''' El proxy con una red que falla en su llamada número Llamadas.
    ''' </summary>
    Private Class ProxyQueFalla
        Inherits WsCheques.WsCheques
        Public Llamadas As Integer

        Protected Overrides Function GetWebRequest(uri As Uri) As Net.WebRequest
            Llamadas -= 1
            If Llamadas = 0 Then Throw New Net.WebException("Sin conexión")
            Return MyBase.GetWebRequest(uri)
        End Function
    End Class

    ''' <summary>
    ''' Comprueba un archivo: el encabezado y el sumario (sin sus 83 espacios), y por cheque su
    ''' registro (sin los 13 espacios ni las longitudes de sus imágenes, que se toman de los
    ''' archivos) seguido de los bytes de su anverso y su reverso.
    ''' </summary>
    Private Sub ComprobarArchivo(nombre As String, encabezado As String, sumario As String, ParamArray cheques() As (Registro As String, Imagen As String))
        Dim datos As Byte() = File.ReadAllBytes(Path.Combine(Salida, nombre))
        Dim posicion As Integer = 0
        Dim leer = Function(largo As Integer) As Byte()
                       posicion += largo
                       Return datos.Skip(posicion - largo).Take(largo).ToArray()
                   End Function
        Dim texto = Function() Text.Encoding.ASCII.GetString(leer(117))

        Assert.Equal(encabezado & Space(83), texto())
        For Each cheque In cheques
            Dim anverso As Byte() = File.ReadAllBytes(Path.Combine(Imagenes, cheque.Imagen & "A"))
            Dim reverso As Byte() = File.ReadAllBytes(Path.Combine(Imagenes, cheque.Imagen & "R"))
            Assert.Equal(cheque.Registro & Space(13) & Format(anverso.Length, "000000000000000") & Format(reverso.Length, "000000000000000"), texto())
            Assert.Equal(anverso, leer(anverso.Length))
            Assert.Equal(reverso, leer(reverso.Length))
        Next
        Assert.Equal(sumario & Space(83), texto())
        Assert.Equal(datos.Length, posicion)
    End Sub

End Class
