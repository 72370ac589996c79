Imports System
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

''' <summary>
''' Wraps CriptografiaID.DescifradorMensaje to strip a signature or decrypt a file held in memory.
''' SecurityContainer must be set before QuitCif is called.
''' </summary>
Public Class Security

#Region "Propiedades"


    '-------------------------------------------------------------'
    'Representa el contenedor temporal donde se aloja la llave   '
    'publica y privada del cliente                               '
    '-------------------------------------------------------------'
    Dim _securecontainer As String
    Property SecurityContainer() As String
        Get
            Return _securecontainer        
        End Get
        Set(ByVal value As String)
            _securecontainer = value
        End Set
    End Property

#End Region

    '------------------------------------------------------------------------------
    'Permite quitar la firma digital al archivo suministrado
    'para ello utiliza las opciones que provee el componente Jarüm Cripto Plus
    'el cual permite convertir cualquier tipo de archivo
    'Parámetros : byte[]  file en bytes que posee una firma digital
    'Retorna: el archivo sin firma digital en bytes
    '-----------------------------------------------------------------------------
    Public Function QuitSign(file() As Byte) As Byte()
        Try 
            Dim resp As Byte()
            Dim LongFile As Long
            Dim VerificadorMsj As New CriptografiaID.DescifradorMensaje()
            resp = VerificadorMsj.QuitarFirmaByteArray(file, LongFile, False, False)
            Return resp
        Catch ex As Exception
            ' Only the inner message is kept, so callers see a plain Exception and lose the
            ' original type and stack trace.
            Throw New Exception("Error en la seguridad del archivo: " & ex.Message)
        End Try
    End Function


    '----------------------------------------------------------
    'Permite quitar el cifrado que se le ha aplicado al 
    'archivo suministrado.
    'Parámetros: byte[]  file : archivo en bytes del cual se desea quitar
    'el cifrado, whit: bit de cliente.
    'Return: byte[] en bytes del archivo sin cifrado
    '---------------------------------------------------------    
    Public Function QuitCif(ByVal file() As Byte) As Byte()
        Try
            ' SecurityContainer is read at call time and passed to the decryptor as the RSA key
            ' file (TipoDestinatario.RSAArchivo). An unset container fails inside DescifrarByteArray.
            Dim resp As Byte()
            Dim LongFile As Long

            '------------------------------------------------------------------------------
            'Ocupamos la llave privada y pública almacenadas en el contenedor
            'indicado en SecurityContainer
            '------------------------------------------------------------------------------
            Dim DesCifradorMsj As New CriptografiaID.DescifradorMensaje()
            resp = DesCifradorMsj.DescifrarByteArray(file, LongFile, SecurityContainer, CriptografiaID.DescifradorMensaje.TipoDestinatario.RSAArchivo)
            Return resp

        Catch ex As Exception
            ' Unlike QuitSign, this uses ex.ToString, so the message carries the inner stack trace
            ' as well.
            Throw New Exception("Error al quitar cifrado  < " & ex.ToString & " > ")
        End Try
    End Function


End Class
