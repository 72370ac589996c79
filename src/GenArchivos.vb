' Builds one or more fixed-layout cheque files for a date and currency from documents returned by
' the WsCheques service, with each document's front and back images written straight after its
' text record. GenerateCII fetches the rows through GetFiles and marks their batches with
' LockLotes. It then writes files of at most DocsArchivo documents each: a header, then for each
' document a GetRegistroCII record followed by both image byte arrays, then a GetSumario trailer.
' _importeCII is state shared between GetRegistroCII, which adds to it, and GetSumario, which
' reads it, so it must be zeroed before every file. On success the batches move to state 10 and a
' stored procedure runs; on a write failure their earlier states are put back and the error is
' rethrown.
Imports System.IO
Imports System.Text
Imports CrtGeneracionElberio.WsCheques


Public Class GenArchivos


#Region "Variables"

    ''' <summary>
    ''' The ticket and proyecto values are passed unchanged to every service call made through
    ''' proxy.
    ''' </summary>
    Private ticket As IDTicket
    Private proxy As WsCheques.WsCheques
    Private proyecto As Integer

    ''' <summary>
    ''' Holds the running amount in cents for the file being written; assigning Nothing to a Decimal
    ''' gives zero.
    ''' </summary>
    Private _importeCII As Decimal = Nothing
    Private _SFPath As String

#End Region

#Region "Propiedades"

    Public Property SFPath() As String
        Get
            Return _SFPath
        End Get
        Set(ByVal value As String)
            _SFPath = value
        End Set
    End Property

    Private _nomoneda As Boolean
    Public Property NoDocMoneda() As Boolean
        Get
            Return _nomoneda
        End Get
        Set(ByVal value As Boolean)
            _nomoneda = value
        End Set
    End Property

    Private _bancofuente As String
    Public Property BancoPresentador() As String
        Get
            Return _bancofuente
        End Get
        Set(ByVal value As String)
            _bancofuente = value
        End Set
    End Property

    Private _fecha_c As Date
    Public Property Fecha_C() As Date
        Get
            ' An unassigned Date equals Nothing (Date.MinValue), so until a value is set the
            ' getter gives today's date.
            If _fecha_c = Nothing Then
                Return Date.Today
            Else
                Return _fecha_c
            End If

        End Get
        Set(ByVal value As Date)
            _fecha_c = value
        End Set
    End Property

    Private _moneda As Integer
    Public Property Moneda() As Integer
        Get
            Return _moneda
        End Get
        Set(ByVal value As Integer)
            _moneda = value
        End Set
    End Property

#End Region

#Region "Constructores"

    Public Sub New(ByRef ticket As IDTicket, ByRef proxy As WsCheques.WsCheques, ByVal proyecto As Integer, ByVal bancopresentador As String)
        Me.proxy = proxy
        Me.ticket = ticket
        Me.proyecto = proyecto
        Me.BancoPresentador = bancopresentador
    End Sub

#End Region

#Region "RegistroSumario"

    Private Function GetSumario(ByVal numero As Integer, ByVal totaldocs As Integer) As String
        ' The sequence is numero + 2 because the header takes 0000001 and the details take 2 to
        ' numero + 1. For example, with three checks of 10.00, 2.50 and 0.75, the details are 2, 3
        ' and 4, the trailer is 0000005, and the amount is 1325, written as "0000000000001325".
        Return String.Format("09{0}{1}{2}{3}", Format(numero + 2, "0000000"), Format(totaldocs, "000000000"), Format(_importeCII, "0000000000000000"), Space(83))
    End Function

#End Region

#Region "RegistroEncabezadoLote"

    Private Function GetRegistroCII(ByVal cs As String, ByVal transito As String, ByVal noCta As Decimal, ByVal noCheque As Decimal, ByVal importe As Decimal, ByVal numero As Integer, ByVal fsimageA As String, ByVal fsimageR As String, ByVal strPath As String, ByVal fechaProceso As String) As String
        Try
            ' Adds to the running file total in cents, which GetSumario writes. It is cleared when
            ' a run or a further file is started.
            _importeCII += (importe * 100)

            ' The record is "02", a 7-digit sequence, "40", the process date, the bank, a currency
            ' digit, the cs and transito parts, the account (13 digits), the cheque (10 digits),
            ' the amount in cents (15 digits), 13 spaces and both image sizes (15 digits each).
            Dim txtFila As New StringBuilder("02")

            'Datos generales (l, 2 , 3, 4, 5 , 6 , 7)
            txtFila.Append(Format$(numero + 1, "0000000"))
            txtFila.Append("40")
            txtFila.Append(fechaProceso)
            txtFila.Append(BancoPresentador)
            txtFila.Append(Format$(Moneda, "0"))

            'Datos del Banco
            txtFila.Append(Format$(CInt(Mid(cs, 1, 3)), "000"))
            txtFila.Append(Mid$(cs, 4, 1))
            ' These four pieces together copy the first nine characters of transito unchanged; a
            ' shorter value gives a shorter record.
            txtFila.Append(Mid(transito, 1, 2))
            txtFila.Append(Mid(transito, 3, 3))
            txtFila.Append(Mid(transito, 6, 3))
            txtFila.Append(Mid(transito, 9, 1))

            'Datos del Cheque
            txtFila.Append(Format(noCta, "0000000000000")) 'No cta
            txtFila.Append(Format(noCheque, "0000000000")) 'No Cheque
            ' For example, 1234.56 becomes 123456, written as "000000000123456".
            txtFila.Append(Format((importe * 100), "000000000000000"))
            txtFila.Append(Space(13))
            ' The sizes are the lengths of the image arrays written straight after this record, so
            ' a reader can tell where each image ends.
            txtFila.Append(Format(CInt(fsimageA), "000000000000000"))
            txtFila.Append(Format(CInt(fsimageR), "000000000000000"))
            Return txtFila.ToString

        Catch ex As Exception
            ' The wrapped message carries the image path and the front image size to identify the
            ' failing document.
            Throw New Exception(String.Format("Error al generar el archivo: {0}{1}Ruta: {2}{1}Size: {3}", ex.ToString, vbCrLf, strPath, fsimageA))
        End Try

    End Function

#End Region

#Region "GenerateCII"

    Public Function GenerateCII(ByVal tipoLoteId As Integer, ByVal moneda As Integer, ByVal Fecha As Date, ByVal rutaImagenes As String, ByVal _PathElberio As String, ByVal DocsArchivo As Integer, ByVal consecutivo As Integer, ByVal DescripcionMoneda As String, ByVal tipo As Integer, ByVal fechaEquipo As Date) As String

        Dim strLog As New System.Text.StringBuilder
        Dim DatosLote As New DataSet
        Dim fileName As String
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim numeroficheros As Integer = 0
        ' For tipo 1 the file counter starts at consecutivo, or 1 if it is zero; for any other
        ' tipo it starts at 900.
        Dim consecRetornos = CInt(IIf(tipo = 1, IIf(consecutivo = 0, 1, consecutivo), 900))
        ' Currency 1 stays 1, and every other value is written as 9; GetFiles and TransitaMenores
        ' still get the raw moneda.
        Me.Moneda = CInt(IIf(moneda = 1, 1, 9))
        NoDocMoneda = False
        ' The total is reset here because the instance may be reused for another run.
        _importeCII = Nothing
        Fecha_C = Fecha

        '---> GET LOTES (Recuperando los Lotes)
        Dim frmProgreso As frmGenerando
        Try
            DatosLote = GetFiles(tipoLoteId, moneda, Fecha, tipo)
        Catch ex As Exception
            Throw New Exception("No se pueden recuperar los documentos del día " & Fecha.ToShortDateString & " no se puede generar el CII")
        End Try

        If DatosLote.Tables(0).Rows.Count = 0 Then
            NoDocMoneda = True
            Throw New Exception("No hay documentos capturados con fecha " & Fecha.ToShortDateString & " para la denominación: " & DescripcionMoneda)
        Else
            strLog.AppendFormat("Documentos encontrados: {0}{1}", DatosLote.Tables(0).Rows.Count.ToString, vbCrLf)
            frmProgreso = New frmGenerando()
            frmProgreso.Show()
            frmProgreso.lblEncontrados.Text = DatosLote.Tables(0).Rows.Count.ToString

            ' Every row is set to batch state 9 before any file is written. If any call fails or
            ' throws, each row's batch is put back to its own EstadoID.
            If LockLotes(DatosLote) Then
                ' Each pass writes one file. i is the row index across all files, while j restarts
                ' at 1 in each file. For example, 250 rows with DocsArchivo 100 give files of 100,
                ' 100 and 50 documents.
                Do
                    Dim f_contable As Date = Fecha
                    ' For tipo 2 the file name and the header date use fechaEquipo instead of
                    ' Fecha.
                    If tipo = 2 Then
                        f_contable = fechaEquipo
                    End If
                    ' For example, with bank "123", currency 1, day 5 and counter 1, the name is
                    ' "EAI123A1.AI05001".
                    fileName = String.Format("EAI{0}A{1}.AI{2}{3}", BancoPresentador, Me.Moneda, Format(f_contable.Day, "00"), Format(consecRetornos, "000"))
                    Dim CIIHeader As String = "01000000101040" & BancoPresentador & "E" & Format(Me.Moneda, "0") & Format(consecRetornos, "0000000") & f_contable.ToString("yyyyMMdd") & Space(83)

                    Try
                        If Not Directory.Exists(_PathElberio) Then
                            Directory.CreateDirectory(_PathElberio)
                        End If

                        Using mFile As FileStream = File.Create(Path.Combine(_PathElberio, fileName))
                            strLog.AppendLine("Nombre del archivo EAI: " & Path.Combine(_PathElberio, fileName))
                            strLog.AppendLine()
                            strLog.AppendLine("Archivos Procesados: ")
                            ' GetBytes does not emit the UTF-8 preamble, so the file holds only
                            ' the record text.
                            Dim info As Byte() = New UTF8Encoding(True).GetBytes(CIIHeader)
                            mFile.Write(info, 0, info.Length)
                            numeroficheros = 0
                            For j = 1 To DocsArchivo
                                ' This ends the last file early once every row has been written.
                                If i = DatosLote.Tables(0).Rows.Count Then
                                    Exit For
                                End If
                                frmProgreso.lblProcesados.Text = i.ToString
                                frmProgreso.Refresh()

                                Dim str_lote As String = DatosLote.Tables(0).Rows(i)("Loteid")
                                Dim str_plazasuc As String = DatosLote.Tables(0).Rows(i)("PlazaSuc")
                                Dim str_documento As String = DatosLote.Tables(0).Rows(i)("Documentoid")
                                ' The path is rutaImagenes\yyyyMMdd\batch padded to 10
                                ' digits\document padded to 20 digits; for example, batch "57"
                                ' becomes "0000000057". "A" or "R" is then appended for each side.
                                Dim rutaDirectorio As String = IO.Path.Combine(rutaImagenes, String.Format("{0}\{1}\{2}", CDate(DatosLote.Tables(0).Rows(i)("F_ingreso")).ToString("yyyyMMdd"), str_lote.PadLeft(10, "0"c), str_documento.PadLeft(20, "0"c)))

                                'Recuperar información de la imagen (Vía Web Services)...NO se requiere realizar el pre-proceso
                                Dim img_A() As Byte = proxy.ContestaImagenChequeCifrado(ticket, proyecto, str_plazasuc, rutaDirectorio & "A").ImagenAnverso
                                Dim img_R() As Byte = proxy.ContestaImagenChequeCifrado(ticket, proyecto, str_plazasuc, rutaDirectorio & "R").ImagenReverso

                                Dim infoCII As Byte() = New UTF8Encoding(True).GetBytes(GetRegistroCII(DatosLote.Tables(0).Rows(i)("cs").ToString, DatosLote.Tables(0).Rows(i)("Transito").ToString, CDec(DatosLote.Tables(0).Rows(i)("NoCta")), CDec(DatosLote.Tables(0).Rows(i)("NoCheque")), Decimal.Parse(DatosLote.Tables(0).Rows(i)("Importe")), j, img_A.Length.ToString, img_R.Length.ToString, rutaDirectorio, Convert.ToString(DatosLote.Tables(0).Rows(i)("FechaProceso"))))
                                mFile.Write(infoCII, 0, infoCII.Length)
                                mFile.Write(img_A, 0, img_A.Length)
                                mFile.Write(img_R, 0, img_R.Length)


                                ' The log number uses i, so it keeps counting across files rather
                                ' than restarting in each file.
                                strLog.AppendLine(String.Format("{0} Plaza Sucursal:{1}, Fecha Proceso:{2}, Fecha Contable:{3}, Lote:{4}, Id:{5}", Format(i + 1, "000"), str_plazasuc, Convert.ToString(DatosLote.Tables(0).Rows(i)("FechaProceso")), Convert.ToString(DatosLote.Tables(0).Rows(i)("F_contable")), str_lote, str_documento))
                                numeroficheros += 1
                                i += 1
                            Next

                            ' The trailer's sequence and document count both come from the number
                            ' of documents in this file.
                            Dim infoSumario As Byte() = New UTF8Encoding(True).GetBytes(GetSumario(numeroficheros, numeroficheros))
                            mFile.Write(infoSumario, 0, infoSumario.Length)
                        End Using

                        If i = DatosLote.Tables(0).Rows.Count Then
                            frmProgreso.lblProcesados.Text = i.ToString
                            strLog.AppendLine()
                            strLog.Append("Documentos Procesados " & i.ToString & vbNewLine)
                            frmProgreso.Close()
                            Exit Do
                        Else
                            ' When rows remain, the next pass opens a new file with the next
                            ' counter and a zeroed total.
                            consecRetornos += 1
                            numeroficheros = 0
                            _importeCII = Nothing
                        End If
                    Catch ex As Exception
                        ' Files finished on earlier passes stay on disk; only the batch states are
                        ' restored.
                        UnLockLotes(DatosLote)
                        frmProgreso.Close()
                        Throw New Exception("Error al intentar manipular el archivo " & fileName & ", Detalles: " & ex.Message & " " & ex.StackTrace)
                    End Try
                Loop

                ' Any failure in this call or in TransitaMenores propagates without restoring the
                ' batches.
                UnLockLotesOK(DatosLote)
                TransitaMenores(tipoLoteId, moneda, Fecha.ToString("yyyyMMdd"))
                strLog.AppendLine("Generación Exitosa!!!")
                GenerateCII = strLog.ToString
            Else
                UnLockLotes(DatosLote)
                frmProgreso.Close()
                Throw New Exception("Hubo un error al tratar de leer los lotes correspondientes a las Fecha " & Fecha.ToShortDateString)
            End If
            frmProgreso.Close()
        End If


    End Function

    Private Function GetFiles(ByVal tipoLoteId As Integer, ByVal moneda As Integer, ByVal fecha As Date, ByVal tipo As Integer) As DataSet
        If tipo = 1 Then
            ' tipo 1 reads the documents for the date, and any other tipo reads the late
            ' documents.
            GetFiles = proxy.GetDocumentosFecha(ticket, proyecto, tipoLoteId, moneda, fecha, 2)
        Else
            GetFiles = proxy.GetExtemporaneosFecha(ticket, proyecto, tipoLoteId, moneda, fecha, 2)
        End If
    End Function

    Private Function LockLotes(ByVal datos As DataSet) As Boolean
        Dim i As Integer = 0
        Try
            For Each fila As DataRow In datos.Tables(0).Rows
                ' There is one call per row, so a batch holding several documents is updated once
                ' for each of them. A failed call is counted and the loop goes on, while an
                ' exception stops the loop.
                If Not proxy.ModificaEstadoXLote(ticket, proyecto, CInt(fila("Loteid")), 9) Then
                    i += 1
                End If
            Next
        Catch ex As Exception
            i += 1
        End Try
        ' The result is True only when every call succeeded.
        Return i = 0
    End Function

    Private Function UnLockLotes(ByVal datos As DataSet) As Boolean
        Dim i As Integer = 0
        Try
            For Each fila As DataRow In datos.Tables(0).Rows
                If Not proxy.ModificaEstadoXLote(ticket, proyecto, CInt(fila("Loteid")), CInt(fila("EstadoID"))) Then
                    i += 1
                End If
            Next
        Catch ex As Exception
            i += 1
        End Try
        Return i = 0
    End Function

    Private Function UnLockLotesOK(ByVal datos As DataSet) As Boolean
        Dim i As Integer = 0
        For Each fila As DataRow In datos.Tables(0).Rows
            If Not proxy.ModificaEstadoXLote(ticket, proyecto, CInt(fila("Loteid")), 10) Then
                i += 1
            End If
        Next
        Return i = 0
    End Function

    Private Function TransitaMenores(ByVal tipoLoteID As Integer, ByVal moneda As Integer, ByVal Fecha As String) As Boolean
        ' The procedure gets the lot type, the raw currency and the date as yyyyMMdd in quotes,
        ' for example 3,1,'20240101'.
        proxy.ExecuteDataSet(ticket, proyecto, "[dbo].[ID_ChequesMenoresUPD]", String.Format("{0},{1},'{2}'", tipoLoteID, moneda, Fecha))
    End Function

#Region "Dataset"

    Private Function GetImage(ByVal filePath As String) As Byte()
        Try
            Dim archivoB() As Byte
            Using streamArchivo As New FileStream(filePath, FileMode.Open, FileAccess.Read)
                ' The encoding given to BinaryReader does not affect ReadBytes, which returns the
                ' whole file's raw bytes.
                Dim lector As New BinaryReader(streamArchivo, Encoding.UTF8)
                archivoB = lector.ReadBytes(CInt(streamArchivo.Length))
            End Using

            Return QuitarCifrado(archivoB)
        Catch ex As Exception
            Throw New Exception(" Error Proc GetImage" & ex.ToString)
        End Try
    End Function

#Region "Sin firma"

    ''' <summary>
    ''' This reads the whole file like GetImage, but passes the bytes to Security.QuitSign instead
    ''' of QuitCif.
    ''' </summary>
    Private Function GetImageWithOutFrm(ByVal fileName As String) As Byte()
        Try
            Dim archivoB() As Byte

            Using streamArchivo As New FileStream(fileName, FileMode.Open, FileAccess.Read)
                Dim lector As New BinaryReader(streamArchivo, Encoding.UTF8)
                archivoB = lector.ReadBytes(CInt(streamArchivo.Length))
            End Using

            Dim miFirma As New Security
            Return miFirma.QuitSign(archivoB)

        Catch ex As Exception
            Throw New Exception("Error al quitar el Cifrado de la imagen " & fileName & " : " & ex.ToString)
        End Try
    End Function

#End Region

#End Region

    Private Function QuitarCifrado(ByVal arrayByte As Byte()) As Byte()
        Dim miFirma As New Security
        Return miFirma.QuitCif(arrayByte)
    End Function

#End Region

End Class
