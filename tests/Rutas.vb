Imports System.IO

''' <summary>
''' Rutas de los datos de prueba y de la raíz del repositorio, a partir del ensamblado de pruebas
''' (tests/bin/Debug/net48).
''' </summary>
Module Rutas

    Public ReadOnly Carpeta As String = Path.GetDirectoryName(GetType(Rutas).Assembly.Location)
    Public ReadOnly Raiz As String = Path.GetFullPath(Path.Combine(Carpeta, "..", "..", "..", ".."))

    Public Function Dato(nombre As String) As String
        Return Path.Combine(Carpeta, "Datos", nombre)
    End Function

End Module
