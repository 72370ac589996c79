' Stand-in for the WsCheques web service, which can't be had here: an ASMX service with only the
' operations that the library's proxy calls. Its data, Datos.xml (the user tickets with their
' secrets, the documents with their batch states) and the images under Imagenes/, is read once and
' held in memory while it runs; batch states and sessions change there only.
Imports System.IO
Imports System.Text
Imports System.Web.Hosting
Imports System.Web.Services
Imports System.Web.Services.Protocols

<WebService(Namespace:="http://tempuri.org/")>
Public Class Servicio
    Inherits WebService

    Private Shared ReadOnly Datos As DataSet = Cargar()
    Private Shared ReadOnly Sesiones As New HashSet(Of String)

    Private Shared Function Cargar() As DataSet
        Dim conjunto As New DataSet()
        conjunto.ReadXml(HostingEnvironment.MapPath("~/Datos.xml"))
        Return conjunto
    End Function

    ''' <summary>
    ''' Los primeros 64 caracteres del ticket lo nombran; uno conocido recibe su secreto en Base64.
    ''' </summary>
    <WebMethod()>
    Public Sub ValidarTicketCifrado(ticket As String, ByRef respuesta As Respuesta)
        Dim nombre As String = If(ticket IsNot Nothing AndAlso ticket.Length >= 64, ticket.Substring(0, 64), Nothing)
        Dim fila As DataRow = Datos.Tables("Tickets").Rows.Cast(Of DataRow)().FirstOrDefault(Function(f) f("Ticket") = nombre)
        If fila Is Nothing Then
            respuesta = New Respuesta With {.RespuestaID = "1", .DescripcionRespuesta = "El ticket no es conocido."}
        Else
            respuesta = New Respuesta With {.RespuestaID = "0", .DescripcionRespuesta = Convert.ToBase64String(Encoding.ASCII.GetBytes(fila("Secreto")))}
        End If
    End Sub

    <WebMethod()>
    Public Sub ActualizaTicket(ticket As IDTicket, ByRef respuesta As Respuesta)
        Sesiones.Add(ticket.UsrID)
        respuesta = New Respuesta With {.RespuestaID = "0", .DescripcionRespuesta = ""}
    End Sub

    <WebMethod()>
    Public Function ObtenLogin(usrID As String, proyectoID As Integer, ip As String) As IDTicket
        Return New IDTicket With {.UsrID = usrID, .RespuestaID = If(Sesiones.Contains(usrID), "", "1")}
    End Function

    <WebMethod()>
    Public Function GetDocumentosFecha(ticket As IDTicket, proyectoID As Integer, tipoLoteID As Integer, moneda As Integer, fecha As Date, estadoID As Integer) As DataSet
        Return Documentos(ticket, tipoLoteID, moneda, fecha, estadoID, False)
    End Function

    <WebMethod()>
    Public Function GetExtemporaneosFecha(ticket As IDTicket, proyectoID As Integer, tipoLoteID As Integer, moneda As Integer, fecha As Date, estadoID As Integer) As DataSet
        Return Documentos(ticket, tipoLoteID, moneda, fecha, estadoID, True)
    End Function

    <WebMethod()>
    Public Function ModificaEstadoXLote(ticket As IDTicket, proyectoID As Integer, loteID As Integer, estadoID As Integer) As Boolean
        Validar(ticket)
        Dim existe As Boolean = False
        For Each fila As DataRow In Datos.Tables("Documentos").Rows
            If fila("Loteid") = loteID Then
                fila("EstadoID") = estadoID
                existe = True
            End If
        Next
        Return existe
    End Function

    ''' <summary>
    ''' La imagen que nombra la ruta ("\" separa carpetas): anverso si termina en "A", reverso si
    ''' termina en "R". Un archivo que falta es un error.
    ''' </summary>
    <WebMethod()>
    Public Function ContestaImagenChequeCifrado(ticket As IDTicket, proyectoID As Integer, plazaSuc As String, ruta As String) As ImagenCheque
        Validar(ticket)
        Dim imagen As Byte() = File.ReadAllBytes(ruta.Replace("\"c, "/"c))
        Return New ImagenCheque With {.ImagenAnverso = If(ruta.EndsWith("A"), imagen, Nothing),
                                      .ImagenReverso = If(ruta.EndsWith("R"), imagen, Nothing)}
    End Function

    ''' <summary>
    ''' Los procedimientos de SQL Server no corren aquí: anota el procedimiento y sus argumentos en
    ''' ejecutados.log y contesta un DataSet vacío.
    ''' </summary>
    <WebMethod()>
    Public Function ExecuteDataSet(ticket As IDTicket, proyectoID As Integer, procedimiento As String, parametros As String) As DataSet
        Validar(ticket)
        File.AppendAllText(HostingEnvironment.MapPath("~/ejecutados.log"), procedimiento & " " & parametros & vbLf)
        Return New DataSet()
    End Function

    Private Function Documentos(ticket As IDTicket, tipoLoteID As Integer, moneda As Integer, fecha As Date, estadoID As Integer, extemporaneo As Boolean) As DataSet
        Validar(ticket)
        Dim resultado As New DataSet()
        Dim tabla As DataTable = Datos.Tables("Documentos").Clone()
        resultado.Tables.Add(tabla)
        For Each fila As DataRow In Datos.Tables("Documentos").Rows
            If fila("TipoLoteID") = tipoLoteID AndAlso fila("Moneda") = moneda AndAlso fila("Fecha") = fecha.Date AndAlso
               fila("Extemporaneo") = extemporaneo AndAlso fila("EstadoID") = estadoID Then
                tabla.ImportRow(fila)
            End If
        Next
        Return resultado
    End Function

    ''' <summary>
    ''' Rechaza un ticket cuyo UsrID no tiene sesión.
    ''' </summary>
    Private Sub Validar(ticket As IDTicket)
        If ticket Is Nothing OrElse Not Sesiones.Contains(ticket.UsrID) Then
            Throw New SoapException("El ticket no tiene sesión.", SoapException.ClientFaultCode)
        End If
    End Sub

End Class

Public Class IDTicket
    Public Property UsrID As String
    Public Property RespuestaID As String
End Class

Public Class Respuesta
    Public Property RespuestaID As String
    Public Property DescripcionRespuesta As String
End Class

Public Class ImagenCheque
    Public Property ImagenAnverso As Byte()
    Public Property ImagenReverso As Byte()
End Class
