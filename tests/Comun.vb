Imports System.IO

''' <summary>
''' Lo que comparten las pruebas: las rutas de sus datos y de la raíz del repositorio, a partir del
''' ensamblado de pruebas (tests/bin/Debug/net48), y el ticket cifrado del usuario que conocen los
''' datos del servicio sustituto (stubs/WsCheques/Datos.xml).
''' </summary>
Module Comun

    Public ReadOnly Carpeta As String = Path.GetDirectoryName(GetType(Comun).Assembly.Location)
    Public ReadOnly Raiz As String = Path.GetFullPath(Path.Combine(Carpeta, "..", "..", "..", ".."))
    Public Const TicketCajero As String = "CAJERO0100000000000000000000000000000000000000000000000000000000cN7UCQ7ReTqsV6qFvxICNYIIVL8dquSPONqZLq/QAkoOd2p+O+eewujjoGKpfvz0"

    Public Function Dato(nombre As String) As String
        Return Path.Combine(Carpeta, "Datos", nombre)
    End Function

End Module
