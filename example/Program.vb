Imports System.Globalization
Imports CrtGeneracionElberio

''' <summary>
''' Ejemplo: abre la sesión del usuario con su ticket cifrado y genera los archivos de intercambio.
''' Uso: Ejemplo.exe ticket proyecto bancoPresentador tipoLoteId moneda fecha rutaImagenes
'''      rutaSalida docsArchivo consecutivo descripcionMoneda tipo fechaEquipo
''' (fechas como yyyy-MM-dd).
''' </summary>
Module Program

    Function Main(args As String()) As Integer
        Try
            Dim proxy As New WsCheques.WsCheques()
            Dim proyecto As Integer = CInt(args(1))
            Dim ticket As WsCheques.IDTicket = New Utils().ObtainTicket(proxy, args(0), proyecto)
            Dim generador As New GenArchivos(ticket, proxy, proyecto, args(2))
            Console.WriteLine(generador.GenerateCII(CInt(args(3)), CInt(args(4)), Fecha(args(5)), args(6), args(7), CInt(args(8)),
                                                    CInt(args(9)), args(10), CInt(args(11)), Fecha(args(12))))
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 1
        End Try
    End Function

    Private Function Fecha(texto As String) As Date
        Return Date.ParseExact(texto, "yyyy-MM-dd", CultureInfo.InvariantCulture)
    End Function

End Module
