Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports DigiPro.Criptografia
Imports Newtonsoft.Json
Imports System.Text

Public Class Utils

    ''' <summary>
    ''' Obtiene la direccion ip versión4 del equipo.
    ''' </summary>
    ''' <returns>Cadena de string con la ip versión 4.</returns>
    Public Function GetIP4Address() As String
        Dim IP4Address As String = String.Empty

        ' Takes the first IPv4 address in the order Dns returns them and skips IPv6 entries.
        For Each IPA As IPAddress In Dns.GetHostAddresses(Dns.GetHostName())
            If IPA.AddressFamily = AddressFamily.InterNetwork Then
                IP4Address = IPA.ToString()
                Exit For
            End If
        Next

        ' A host with no IPv4 address yields Nothing rather than an empty string, and ObtenLogin
        ' then receives Nothing.
        If (String.IsNullOrEmpty(IP4Address)) Then
            Return Nothing
        End If

        Return IP4Address
    End Function

    ''' <summary>
    ''' Obtiene el Ticket para el usuario suministrado.
    ''' </summary>
    ''' <param name="proxy"></param>
    ''' <param name="userID"></param>
    ''' <returns></returns>
    Public Function ObtainTicket(ByRef proxy As WsCheques.WsCheques,
                                 ByRef userID As String,
                                 proyectoID As Integer) As WsCheques.IDTicket
        'Recupera el ticket del cliente y lo actualizamos por un ticket
        'temporal para posteriormente obtener su ticket de salida
        ObtenerTicket(proxy, userID)

        ' The ObtenerTicket call above runs outside this Try and has already replaced userID
        ' through ByRef. ObtenLogin therefore logs in with the renewed id.
        Try
            Dim IDT As WsCheques.IDTicket = proxy.ObtenLogin(userID, proyectoID, GetIP4Address)
            ' Here any non-empty RespuestaID counts as failure, while ObtenerTicket treats "0" as
            ' success.
            If IDT.RespuestaID <> "" Then
                Throw New Exception("No se pudo obtener el Ticket.")
            End If

            Return IDT
        Catch ex As Exception
            Throw New Exception("Error de Acceso a la aplicación." & vbCrLf & ex.Message & vbCrLf & proxy.Url)
        End Try
    End Function

    ''' <summary>
    ''' Abre un archivo dada la ruta del mismo.
    ''' </summary>
    ''' <param name="filePath"></param>
    Public Sub OpenFile(ByRef filePath As String)
        Dim myProcess As New Process()
        myProcess.StartInfo.FileName = filePath
        myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
        myProcess.Start()
    End Sub

    ''' <summary>
    ''' Completa la ruta del archivo con la '\' charactar en caso de que no este incluida.
    ''' </summary>
    ''' <param name="path"></param>
    ''' <returns></returns>
    Public Function CompletePath(ByRef path As String) As String
        ' Trims in both cases. For example, " C:\temp " becomes "C:\temp\" and "C:\temp\" stays as
        ' it is.
        Return IIf(path.Trim.EndsWith("\"), path.Trim(), path.Trim() & "\")
    End Function


#Region " UTILS "

    ''' <summary>
    ''' Valida el ticket cifrado del usuario y lo actualiza por un ticket temporal.
    ''' </summary>
    Private Sub ObtenerTicket(proxy As WsCheques.WsCheques, ByRef _usrId As String)
        Try

            Dim TKResp As New WsCheques.Respuesta()
            proxy.ValidarTicketCifrado(_usrId, TKResp)
            ' "0" means the service accepted the encrypted ticket. Any other code turns its
            ' description into the error.
            If TKResp.RespuestaID = "0" Then
                Dim AESt As New AES
                Dim SHAt As New SHA2
                Dim keyBase As String = String.Empty
                Dim key As String
                Dim response As Byte()
                Try
                    response = System.Convert.FromBase64String(TKResp.DescripcionRespuesta)
                Catch ex As Exception
                    Throw New Exception("El ticket suministrado no es válido o está corrupto")
                End Try

                ' The hash must be at least 48 characters, because the key and IV are slices at
                ' offsets 16 (length 32) and 5 (length 16).
                key = SHAt.Encrypt(System.Text.ASCIIEncoding.ASCII.GetString(response))
                ' The first 64 characters of the user id are skipped and the rest must be Base64.
                ' A shorter id throws.
                Dim ticketAESCodes() As Byte = AESt.Decrypt(Convert.FromBase64String(_usrId.Substring(64)),
                                                            key.Substring(16, 32),
                                                            key.Substring(5, 16),
                                                            keyBase)

                'Verificamos que la clave suministrada sea la correcta
                'si la clave base fuese distinta de empty entonces 
                'la clave utilizada para descifrar el ticket es errónea
                If Not String.IsNullOrEmpty(keyBase) Then
                    Throw New Exception("El ticket suministrado no es válido o está corrupto")
                End If

                Dim ticket As WsCheques.IDTicket = JsonConvert.DeserializeObject(Of WsCheques.IDTicket)(System.Text.ASCIIEncoding.ASCII.GetString(ticketAESCodes))

                'Actualizamos ticket temporal
                proxy.ActualizaTicket(ticket, TKResp)

                ' Overwrites the caller's id with the temporary ticket's UsrID.
                _usrId = ticket.UsrID
            Else
                Throw New Exception(TKResp.DescripcionRespuesta)
            End If

        Catch ex As Exception
            ' The error is shown to the user and then rethrown with its original stack.
            MessageBox.Show(ex.Message, "Error al obtener el Ticket, detalles: ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Throw
        End Try

    End Sub

#End Region
End Class
