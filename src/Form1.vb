''' <summary>
''' Windows Forms screen that asks the AEAT SII web service for the invoices issued or received by
''' the certificate holder in a chosen year and period. It lists those invoices with their bases,
''' tax amounts and deductible tax, and it can sort, export to CSV and print the list. At load and
''' on Button2, PonerCertificado reads the default certificate's subject to fill the holder's NIF
''' and name, which the query builders then put in the request header. Button1 zeroes the form-level
''' totals and calls prepararconsulta or prepararconsultaR, which build the filter and call the
''' matching Enviar_ function. Each response record becomes a ListView row, and
''' ProcesaCuotasEmitidas or ProcesaCuotasRecibidas adds its amounts into gBases, gCuotas and
''' gCuotasD, which Button1 displays once the synchronous call returns. The ListView's current
''' columns and rows are the shared source for sorting, export and printing.
''' </summary>
Public Class Form1
    'Private Groups
    Private oLRFE As New SII.SuministroFactEmitidas.LRConsultaEmitidasType
    ''' <summary>
    ''' Request for received invoices, likewise replaced by prepararconsultaR on every query.
    ''' </summary>
    Private oLRFR As New SII.SuministroFactRecibidas.LRConsultaRecibidasType
    Private oLROI As New SII.SuministroOpIntracomunitarias.LRConsultaDetOperIntracomunitariasType

    ''' <summary>
    ''' Running sum of taxable bases over the rows of the current query that are not annulled;
    ''' Button1 zeroes it before a query and displays it afterwards.
    ''' </summary>
    Private gBases As Double = 0
    ''' <summary>
    ''' Running sum of tax amounts; for received invoices it also includes the REAGYP compensation
    ''' amounts.
    ''' </summary>
    Private gCuotas As Double = 0
    ''' <summary>
    ''' Running sum of deductible tax; only the received-invoice path adds to it, so it stays 0
    ''' after an issued-invoice query.
    ''' </summary>
    Private gCuotasD As Double = 0
    ''' <summary>
    ''' Untyped, so the NotAfter and Subject reads and the client-certificate assignments are
    ''' late-bound on whatever JUtiles.GetCertificateList returned.
    ''' </summary>
    Private oCertificado
    ''' <summary>
    ''' Set at load when the NIF read from the certificate is one of three fixed values; ValidarNIF
    ''' then returns True without calling its service.
    ''' </summary>
    Private TALDATIA As Boolean = False

    ''' <summary>
    ''' Fills the selectors first, then loads the certificate; TALDATIA must be derived after
    ''' PonerCertificado because TextBox1 only holds the NIF once the certificate subject has been
    ''' parsed.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'De 2017 a 2025
        ComboBox1.Items.Add("2017")
        ComboBox1.Items.Add("2018")
        ComboBox1.Items.Add("2019")
        ComboBox1.Items.Add("2020")
        ComboBox1.Items.Add("2021")
        ComboBox1.Items.Add("2022")
        ComboBox1.Items.Add("2023")
        ComboBox1.Items.Add("2024")
        ComboBox1.Items.Add("2025")
        ComboBox1.SelectedIndex = 1
        'columnas
        lvwColumnSorter = New ListViewColumnSorter()
        Me.ListView1.ListViewItemSorter = lvwColumnSorter
        ' Adds "01" to "12" and then "0A" as a 13th entry, preselecting the current month. The
        ' query builders match this text against the period enum names as "Item" plus text, e.g.
        ' "03" gives Item03 and "0A" gives Item0A.
        For i As Int32 = 1 To 13
            If i = 13 Then
                ComboBox2.Items.Add("0A")
            Else
                ComboBox2.Items.Add(i.ToString("00"))
                If Now.Month = i Then
                    ComboBox2.SelectedIndex = i - 1
                End If
            End If
        Next
        ' The year first drops to index 0 (2017); the Select below moves it to the current year
        ' only for 2020 to 2025, whose index is the year minus 2017, e.g. 2023 gives 6. ComboBox3
        ' index 0 makes Button1 query issued invoices.
        ComboBox1.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0
        'Seleccionamos el año
        Select Case Now.Year
            Case 2020
                ComboBox1.SelectedIndex = 3
            Case 2021
                ComboBox1.SelectedIndex = 4
            Case 2022
                ComboBox1.SelectedIndex = 5
            Case 2023
                ComboBox1.SelectedIndex = 6
            Case 2024
                ComboBox1.SelectedIndex = 7
            Case 2025
                ComboBox1.SelectedIndex = 8
        End Select
        PonerCertificado()
        ' The comparison uses the trimmed, upper-cased text, so "b00000001 " matches the same as
        ' "B00000001".
        Dim gnif As String = TextBox1.Text.Trim.ToUpper
        If gnif = "B00000001" Or gnif = "B00000002" Or gnif = "00000000T" Then
            TALDATIA = True
        Else
            TALDATIA = False
        End If
    End Sub

    ''' <summary>
    ''' Parses the default certificate's subject into TextBox1 (NIF), TextBox2 (name) and the window
    ''' title. Any exception, including having no certificate, is swallowed, leaving whatever had
    ''' been set before the failure.
    ''' </summary>
    Private Sub PonerCertificado()
        'Ponemos el certificado por defecto
        oCertificado = MIVOTRA_SII.JUtiles.GetCertificateList()
        Try
            ' The title is reset first, so calling this again from Button2 does not stack a second
            ' set of bracketed values.
            Me.Text = "MIVOTRA - Consulta de Facturas AEAT SII - "
            Dim Caducidad As String = oCertificado.NotAfter.ToString
            ' The subject is treated as comma-separated "key=value" pairs; a piece without "="
            ' makes PiezaLinea(1) throw, which ends parsing through the Catch with the title only
            ' partly built.
            For Each Linea As String In oCertificado.Subject.Split(",")
                Dim PiezaLinea() = Linea.Trim.Split("=")
                If PiezaLinea(0).Trim = "O" Then
                    TextBox2.Text = PiezaLinea(1).Trim
                End If
                If PiezaLinea(0).Trim = "OID.2.5.4.97" AndAlso PiezaLinea(1).IndexOf("VATES") > -1 Then
                    Me.Text += " [ " & PiezaLinea(1) & " ]"
                    TextBox1.Text = PiezaLinea(1).Trim.Substring(6).Trim
                Else
                    Select Case PiezaLinea(0)
                        Case "CN"
                            Me.Text += " [ " & PiezaLinea(1) & " ]"
                            ' Fallback used only while no NIF has been found and "CIF" occurs
                            ' after position 0. With "CIF" at index 30, the NIF is the 9
                            ' characters starting at index 34 and the name is the 20 characters
                            ' starting at index 8; Exit For then stops parsing the remaining
                            ' pairs.
                            If TextBox1.Text.Length < 1 And PiezaLinea(1).IndexOf("CIF") > 0 Then
                                TextBox1.Text = PiezaLinea(1).Substring(PiezaLinea(1).IndexOf("CIF") + 4, 9).Trim
                                TextBox2.Text = PiezaLinea(1).Substring(8, PiezaLinea(1).IndexOf("CIF") - 10).Trim
                                Me.Text += " [ " & PiezaLinea(1) & " ]"
                                Exit For
                            End If
                    End Select
                End If
            Next
            ' The expiry date is appended last, formatted with the current culture.
            Me.Text += " [" & Caducidad & "]"
        Catch ex As Exception

        End Try

    End Sub
    'Exportaciones
    Private Sub btExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExportar.Click
        ' Writes the list exactly as displayed (the current sort order and the columns of the last
        ' query) to a semicolon-separated file chosen by the user; cancelling the dialog writes
        ' nothing.
        Dim outFile As String = ""
        Dim dlg As New SaveFileDialog()
        dlg.Title = "Destino del fichero de exportación"
        dlg.FileName = "Exportacion_sii.csv"
        dlg.Filter = "CSV (*.csv)|*.csv"
        dlg.FilterIndex = 0
        ' Establecemos el directorio inicial.
        dlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If dlg.ShowDialog = DialogResult.OK Then
            Dim headers() As String = ListView1.Columns.Cast(Of ColumnHeader)().Select(Function(ch) ch.Text).ToArray
            ' One string array per row in the order of its subitems, which matches the column
            ' order because both query paths fill every subitem index.
            Dim items As String()() = ListView1.Items.Cast(Of ListViewItem)().Select(Function(lvi) lvi.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(si) si.Text).ToArray).ToArray
            ' Semicolon separator, because the amounts are formatted with the culture's decimal
            ' comma. A field holding a separator, quote or line break is quoted.
            Dim Campo = Function(t As String) If(t.IndexOfAny({";"c, """"c, ControlChars.Cr, ControlChars.Lf}) > -1, """" & t.Replace("""", """""") & """", t)
            ' Worked quoting: a cell a;b is written as "a;b", and a cell x"y is written as "x""y"
            ' with its quote doubled.
            outFile = (String.Join(";", headers.Select(Campo)) & Environment.NewLine)
            For Each Line As String() In items
                outFile += String.Join(";", Line.Select(Campo)) & Environment.NewLine
            Next
            ' Strips the final line break, so the file ends on the last data row.
            outFile = outFile.TrimEnd(ControlChars.Cr, ControlChars.Lf)
            ' Overwrites any existing file; this WriteAllText overload writes UTF-8 without a
            ' byte-order mark.
            System.IO.File.WriteAllText(dlg.FileName, outFile)
        End If
    End Sub
    'Construir la consulta de recibidas
    Private Sub prepararconsultaR()
        ' Builds the received-invoice request from the form fields and sends it at once; the
        ' holder comes from the certificate-filled text boxes and the period from the year and
        ' period selectors.
        oLRFR = New SII.SuministroFactRecibidas.LRConsultaRecibidasType
        'Preparamod la cabecera
        oLRFR.Cabecera = New SII.SuministroFactRecibidas.CabeceraConsultaSii
        With oLRFR.Cabecera
            .Titular = New SII.SuministroFactRecibidas.PersonaFisicaJuridicaUnicaESType
            .Titular.NIF = TextBox1.Text
            .Titular.NombreRazon = TextBox2.Text
            .IDVersionSii = SII.SuministroFactRecibidas.VersionSiiType.Item11
        End With
        'Monta consulta a realizar
        oLRFR.FiltroConsulta = New SII.SuministroFactRecibidas.LRFiltroRecibidasType
        oLRFR.FiltroConsulta.PeriodoLiquidacion = New SII.SuministroFactRecibidas.RegistroSiiPeriodoLiquidacion
            With oLRFR.FiltroConsulta.PeriodoLiquidacion
                .Ejercicio = ComboBox1.Text
                'Enumeracion para el periodo
                For Each vPer In [Enum].GetValues(GetType(SII.SuministroFactRecibidas.TipoPeriodoType))
                    If vPer.ToString = "Item" & ComboBox2.Text Then
                        .Periodo = vPer
                    End If
                Next
            End With
            ' The Boolean result is not used here; Enviar_ConsultaR shows its own error message.
            Enviar_ConsultaR()
    End Sub

    'CONSULTAR
    Private Function Enviar_ConsultaR() As Boolean
        ' Transport security with certificate client credentials, so the certificate loaded by
        ' PonerCertificado authenticates the TLS connection. The message limit is raised to
        ' 100,000,000 bytes so that a large period listing is not rejected.
        Dim oBinding As New System.ServiceModel.BasicHttpBinding
        With oBinding
            .Security.Mode = ServiceModel.BasicHttpSecurityMode.Transport
            .Security.Transport.ClientCredentialType = ServiceModel.HttpClientCredentialType.Certificate
            .MaxReceivedMessageSize = 100000000
        End With
        Dim gEndPoint As String = "https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fr/SiiFactFRV1SOAP"
        ' CheckBox1 switches the query to the alternate service address.
        If CheckBox1.Checked Then
            gEndPoint = "https://www7.aeat.es/wlpl/SSII-FACT/ws/fr/SiiFactFRV1SOAP"
        End If

        Dim oDR As New SII.SuministroFactRecibidas.siiSOAPClient(oBinding, New ServiceModel.EndpointAddress(gEndPoint))
        Try
            oDR.ClientCredentials.ClientCertificate.Certificate = oCertificado
            ' Synchronous call; the UI thread blocks until it returns, which is why the label
            ' updates below are followed by Refresh.
            Dim RegistroResp = oDR.ConsultaLRFacturasRecibidas(oLRFR)
            Label9.Text = "Procesando respuesta de la AEAT"
            Me.Refresh()
            ' Columns are rebuilt on every query because the two lists differ; here there are 13,
            ' so every row needs 12 subitems after its first cell.
            With ListView1
                .Columns.Clear()
                .Columns.Add("Enviada", 120)
                .Columns.Add("Expedida", 70)
                .Columns.Add("Serie+Numero", 80)
                .Columns.Add("Estado", 100, HorizontalAlignment.Left)
                .Columns.Add("Tipo", 50, HorizontalAlignment.Left)
                .Columns.Add("Contraparte", 230)
                .Columns.Add("Total", 70, HorizontalAlignment.Right)
                .Columns.Add("Bases", 70, HorizontalAlignment.Right)
                .Columns.Add("Cuotas", 70, HorizontalAlignment.Right)
                .Columns.Add("Deducible", 70, HorizontalAlignment.Right)
                .Columns.Add("R.Contable", 80)
                .Columns.Add("R.Externa", 80)
                .Columns.Add("Errores", 300, HorizontalAlignment.Left)
            End With
            ' An empty result comes back as Nothing and is reported in a message.
            If RegistroResp.RegistroRespuestaConsultaLRFacturasRecibidas Is Nothing Then
                MsgBox("No existen datos con este criterio.", MsgBoxStyle.Information, "Resultados Consulta")
                ' Returns True with the new headers and no rows.
                Return True
            End If
            ' 1-based progress counter shown as "Procesando xi de xc".
            Dim xi As Int64 = 1
            Dim xc As Int64 = RegistroResp.RegistroRespuestaConsultaLRFacturasRecibidas.Count

            For Each ReLine As SII.SuministroFactRecibidas.RegistroRespuestaConsultaRecibidasType In RegistroResp.RegistroRespuestaConsultaLRFacturasRecibidas
                Dim iItem As New ListViewItem(ReLine.DatosPresentacion.TimestampPresentacion)
                Label9.Text = "Procesando " & xi & " de " & xc
                Me.Refresh()
                xi += 1
                ' Twelve empty subitems are created so that indexes 1 to 12 exist before they are
                ' assigned by index below.
                iItem.SubItems.Add("")
                iItem.SubItems.Add("")
                iItem.SubItems.Add("")
                iItem.SubItems.Add("")
                iItem.SubItems.Add("")
                iItem.SubItems.Add("")
                iItem.SubItems.Add("")
                iItem.SubItems.Add("")
                iItem.SubItems.Add("")
                iItem.SubItems.Add("")
                iItem.SubItems.Add("")
                iItem.SubItems.Add("")
                'Fecha Expedicion
                iItem.SubItems(1).Text = ReLine.IDFactura.FechaExpedicionFacturaEmisor
                iItem.SubItems(2).Text = ReLine.IDFactura.NumSerieFacturaEmisor
                ' Any state other than accepted-with-errors or annulled is shown as "Correcta".
                Select Case ReLine.EstadoFactura.EstadoRegistro
                    Case SII.SuministroFactRecibidas.EstadoRegistroSIIType1.AceptadaConErrores
                        iItem.SubItems(3).Text = "Aceptado con errores"
                    Case SII.SuministroFactRecibidas.EstadoRegistroSIIType1.Anulada
                        iItem.SubItems(3).Text = "Anulada"
                    Case Else
                        iItem.SubItems(3).Text = "Correcta"
                End Select

                ' A failure while naming the invoice type leaves that cell empty rather than
                ' aborting the row.
                Try
                    iItem.SubItems(4).Text = [Enum].GetName(GetType(SII.SuministroFactEmitidas.ClaveTipoFacturaType), ReLine.DatosFacturaRecibida.TipoFactura)
                Catch ex As Exception
                    iItem.SubItems(4).Text = ""
                End Try
                iItem.SubItems(5).Text = ReLine.DatosFacturaRecibida.Contraparte.NombreRazon
                ' A missing total leaves column 6 empty and the row is still added.
                Try
                    iItem.SubItems(6).Text = ReLine.DatosFacturaRecibida.ImporteTotal
                Catch ex As Exception
                    iItem.SubItems(6).Text = ""
                End Try
                'Desglose de IVA
                If ReLine.EstadoFactura.EstadoRegistro <> SII.SuministroFactRecibidas.EstadoRegistroSIIType1.Anulada Then
                    Call ProcesaCuotasRecibidas(ReLine, iItem)
                End If
                Me.Refresh()
                ListView1.Items.Add(iItem)
            Next
            Enviar_ConsultaR = True
        Catch ex As Exception
            MsgBox(ex.Message)
            Enviar_ConsultaR = False
        End Try
    End Function

    'Construir la consulta
    Private Sub prepararconsulta()
        ' Builds the issued-invoice request the same way as prepararconsultaR and sends it at
        ' once.
        oLRFE = New SII.SuministroFactEmitidas.LRConsultaEmitidasType
        'Preparamod la cabecera
        oLRFE.Cabecera = New SII.SuministroFactEmitidas.CabeceraConsultaSii
        With oLRFE.Cabecera
            .Titular = New SII.SuministroFactEmitidas.PersonaFisicaJuridicaUnicaESType
            .Titular.NIF = TextBox1.Text
            .Titular.NombreRazon = TextBox2.Text
            .IDVersionSii = SII.SuministroFactEmitidas.VersionSiiType.Item11
        End With
        'Monta consulta a realizar
        oLRFE.FiltroConsulta = New SII.SuministroFactEmitidas.LRFiltroEmitidasType
        oLRFE.FiltroConsulta.PeriodoLiquidacion = New SII.SuministroFactEmitidas.RegistroSiiPeriodoLiquidacion
        With oLRFE.FiltroConsulta.PeriodoLiquidacion
            .Ejercicio = ComboBox1.Text
            'Enumeracion para el periodo
            For Each vPer In [Enum].GetValues(GetType(SII.SuministroFactEmitidas.TipoPeriodoType))
                If vPer.ToString = "Item" & ComboBox2.Text Then
                    .Periodo = vPer
                End If
            Next
        End With
        Enviar_Consulta()
    End Sub

    'CONSULTAR
    Private Function Enviar_Consulta() As Boolean
        ' Same transport and size settings as the received-invoice query, against the
        ' issued-invoice service.
        Me.Refresh()
        Dim oRespuesta As New SII.SuministroFactEmitidas.RespuestaConsultaLRFacturasEmitidasType
        Dim oBinding As New System.ServiceModel.BasicHttpBinding
        With oBinding
            .Security.Mode = ServiceModel.BasicHttpSecurityMode.Transport
            .Security.Transport.ClientCredentialType = ServiceModel.HttpClientCredentialType.Certificate
            .MaxReceivedMessageSize = 100000000
        End With
        Dim gEndPoint As String = "https://www1.agenciatributaria.gob.es/wlpl/SSII-FACT/ws/fe/SiiFactFEV1SOAP"
        If CheckBox1.Checked Then
            gEndPoint = "https://www7.aeat.es/wlpl/SSII-FACT/ws/fe/SiiFactFEV1SOAP"
        End If
        Dim oDR As New SII.SuministroFactEmitidas.siiSOAPClient(oBinding, New ServiceModel.EndpointAddress(gEndPoint))
        Me.Refresh()
        Try
            ' Twelve columns for issued invoices; "D" receives the breakdown letter produced by
            ' ProcesaCuotasEmitidas.
            With ListView1
                .Columns.Clear()
                .Columns.Add("Enviada", 120)
                .Columns.Add("Expedida", 80)
                .Columns.Add("Serie+Numero", 100)
                .Columns.Add("Estado", 80, HorizontalAlignment.Left)
                .Columns.Add("Tipo", 50, HorizontalAlignment.Center)
                .Columns.Add("Contraparte", 245)
                .Columns.Add("Total", 80, HorizontalAlignment.Right)
                .Columns.Add("Bases", 80, HorizontalAlignment.Right)
                .Columns.Add("Cuotas", 80, HorizontalAlignment.Right)
                .Columns.Add("D", 30, HorizontalAlignment.Center)
                .Columns.Add("F.Oper.", 80, HorizontalAlignment.Center)
                .Columns.Add("Errores", 300, HorizontalAlignment.Left)
            End With
            oDR.ClientCredentials.ClientCertificate.Certificate = oCertificado
            oRespuesta = oDR.ConsultaLRFacturasEmitidas(oLRFE)
            Dim xi As Int64 = 1
            ' An empty result shows a message and still returns True with headers only.
            If oRespuesta.RegistroRespuestaConsultaLRFacturasEmitidas IsNot Nothing Then
                Dim xc As Int64 = oRespuesta.RegistroRespuestaConsultaLRFacturasEmitidas.Count
                For Each ReLine As SII.SuministroFactEmitidas.RegistroRespuestaConsultaEmitidasType In oRespuesta.RegistroRespuestaConsultaLRFacturasEmitidas
                    Dim iItem As New ListViewItem(ReLine.DatosPresentacion.TimestampPresentacion)
                    Label9.Text = "Procesando " & xi & " de " & xc
                    Me.Refresh()
                    xi += 1
                    ' Eleven empty subitems make indexes 1 to 11 addressable.
                    iItem.SubItems.Add("")
                    iItem.SubItems.Add("")
                    iItem.SubItems.Add("")
                    iItem.SubItems.Add("")
                    iItem.SubItems.Add("")
                    iItem.SubItems.Add("")
                    iItem.SubItems.Add("")
                    iItem.SubItems.Add("")
                    iItem.SubItems.Add("")
                    iItem.SubItems.Add("")
                    iItem.SubItems.Add("")
                    iItem.SubItems(0).Text = ReLine.DatosPresentacion.TimestampPresentacion
                    'Fecha Expedicion
                    iItem.SubItems(1).Text = ReLine.IDFactura.FechaExpedicionFacturaEmisor
                    iItem.SubItems(2).Text = ReLine.IDFactura.NumSerieFacturaEmisor
                    Select Case ReLine.EstadoFactura.EstadoRegistro
                        Case SII.SuministroFactEmitidas.EstadoRegistroSIIType1.AceptadaConErrores
                            iItem.SubItems(3).Text = "Aceptado con errores"
                        Case SII.SuministroFactEmitidas.EstadoRegistroSIIType1.Anulada
                            iItem.SubItems(3).Text = "Anulada"
                        Case Else
                            iItem.SubItems(3).Text = "Correcta"
                        
                    End Select
                    'Tipo de Factura
                    Try
                        iItem.SubItems(4).Text = [Enum].GetName(GetType(SII.SuministroFactEmitidas.ClaveTipoFacturaType), ReLine.DatosFacturaEmitida.TipoFactura)
                    Catch ex As Exception
                        iItem.SubItems(4).Text = ""
                    End Try
                    'Contraparte
                    Try
                        iItem.SubItems(5).Text = ReLine.DatosFacturaEmitida.Contraparte.NombreRazon
                    Catch ex As Exception
                        iItem.SubItems(5).Text = ""
                    End Try
                    'Total Factura 
                    Try
                        iItem.SubItems(6).Text = ReLine.DatosFacturaEmitida.ImporteTotal
                    Catch ex As Exception
                        iItem.SubItems(6).Text = ""
                    End Try
                    'Desglose de IVA
                    If ReLine.EstadoFactura.EstadoRegistro <> SII.SuministroFactEmitidas.EstadoRegistroSIIType1.Anulada Then
                        Call ProcesaCuotasEmitidas(ReLine, iItem)
                    End If
                    'Fecha de operación
                    Try
                        ' Columns 10 and 11 are filled here for every row, annulled or not.
                        iItem.SubItems(10).Text = ReLine.DatosFacturaEmitida.FechaOperacion
                    Catch ex As Exception
                        iItem.SubItems(10).Text = ""
                    End Try
                    'Errores
                    Try
                        iItem.SubItems(11).Text = ReLine.EstadoFactura.DescripcionErrorRegistro
                    Catch ex As Exception
                        iItem.SubItems(11).Text = ""
                    End Try
                    ListView1.Items.Add(iItem)
                    Me.Refresh()
                Next
            Else
                MsgBox("No existen datos con este criterio.", MsgBoxStyle.Information, "Resultados Consulta")
            End If
            Enviar_Consulta = True
        Catch ex As Exception
            MsgBox(ex.Message)
            Enviar_Consulta = False
        End Try
    End Function
    'Desglose de lineas de detalle en recibidas
    Private Sub ProcesaCuotasRecibidas(ByRef rx As SII.SuministroFactRecibidas.RegistroRespuestaConsultaRecibidasType, ByRef iItem As ListViewItem)
        Dim gBase As Double = 0
        Dim gCuota As Double = 0
        Dim gDeducible As Double = 0
        With rx
            'IPS
            Try
                ' Each loop sits in its own Try, so a missing collection (Nothing) skips that
                ' block silently; a failure part-way keeps whatever was summed before it.
                For Each itemx As SII.SuministroFactRecibidas.DetalleIVARecibidaType In rx.DatosFacturaRecibida.DesgloseFactura.DesgloseIVA
                    If itemx.BaseImponible IsNot Nothing Then
                        gBase += getStringToDouble(itemx.BaseImponible)
                    End If
                    'Cuotas
                    If itemx.CuotaSoportada IsNot Nothing Then
                        gCuota += getStringToDouble(itemx.CuotaSoportada)
                    End If
                    'Recibidas
                    If itemx.ImporteCompensacionREAGYP IsNot Nothing AndAlso itemx.ImporteCompensacionREAGYP.Length > 0 Then
                        gCuota += getStringToDouble(itemx.ImporteCompensacionREAGYP)
                    End If

                Next
            Catch ex As Exception
            End Try
            'Inversion Sujeto Pasivo
            Try
                ' Reverse-charge lines add to the same base and tax sums as ordinary lines.
                For Each itemx As SII.SuministroFactRecibidas.DetalleIVARecibida2Type In rx.DatosFacturaRecibida.DesgloseFactura.InversionSujetoPasivo
                    If itemx.BaseImponible IsNot Nothing Then
                        gBase += getStringToDouble(itemx.BaseImponible)
                    End If
                    'Cuotas
                    If itemx.CuotaSoportada IsNot Nothing Then
                        gCuota += getStringToDouble(itemx.CuotaSoportada)
                    End If
                Next
            Catch ex As Exception
            End Try
            'Cuota Deducible ¿el TOTAL Deducible de la factura?
            If rx.DatosFacturaRecibida.CuotaDeducible IsNot Nothing Then
                gDeducible += getStringToDouble(rx.DatosFacturaRecibida.CuotaDeducible)
            End If
            Try
                ' The format gives grouping and two decimals in the current culture, e.g. 1234.5
                ' shows as 1,234.50 under a culture that uses a period for decimals.
                iItem.SubItems(7).Text = gBase.ToString("#,###,##0.00")
            Catch ex As Exception
                iItem.SubItems(7).Text = ""
            End Try
            Try
                iItem.SubItems(8).Text = gCuota.ToString("#,###,##0.00")
            Catch ex As Exception
                iItem.SubItems(8).Text = ""
            End Try
            Try
                iItem.SubItems(9).Text = gDeducible.ToString("#,###,##0.00")
            Catch ex As Exception
                iItem.SubItems(9).Text = ""
            End Try
            'Registro Contable
            Try
                iItem.SubItems(10).Text = rx.DatosFacturaRecibida.FechaRegContable
            Catch ex As Exception
                iItem.SubItems(10).Text = ""
            End Try
            'Referencia Externa
            Try
                iItem.SubItems(11).Text = rx.DatosFacturaRecibida.RefExterna
            Catch ex As Exception
                iItem.SubItems(11).Text = ""
            End Try
            'Errores
            Try
                iItem.SubItems(12).Text = rx.EstadoFactura.DescripcionErrorRegistro
            Catch ex As Exception
                iItem.SubItems(12).Text = ""
            End Try
            'Añadimos a las cantidades
            gBases += gBase
            gCuotas += gCuota
            gCuotasD += gDeducible
        End With
    End Sub
    ''' <summary>
    ''' Sums one issued invoice's base and tax and picks a letter for column 9. The breakdown item
    ''' is one of two types, told apart by comparing its full type name, root namespace included,
    ''' case-insensitively.
    ''' </summary>
    Private Sub ProcesaCuotasEmitidas(ByRef rx As SII.SuministroFactEmitidas.RegistroRespuestaConsultaEmitidasType, ByRef iItem As ListViewItem)
        Dim gBase As Double = 0
        Dim gCuota As Double = 0
        Dim Desg1 As SII.SuministroFactEmitidas.TipoSinDesgloseType
        Dim Desg2 As SII.SuministroFactEmitidas.TipoConDesgloseType
        Dim EsSinDesglose As Boolean = False
        ' Letter codes: F without breakdown, E for delivery of goods, S for services, with ".e"
        ' added when exempt lines exist; the last branch reached sets the value that is shown.
        Dim gTasa As String = "F"
        'Sin Desglose
        Try
            If rx.DatosFacturaEmitida.TipoDesglose.Item.GetType().ToString.ToUpper = "ConsultaSII.SII.SuministroFactEmitidas.TipoSinDesgloseType".ToUpper Then
                Desg1 = rx.DatosFacturaEmitida.TipoDesglose.Item
                EsSinDesglose = True
                'SIN DESGLOSE:Sujeta-> No Exenta
                Try
                    ' Non-exempt lines add both base and tax; exempt lines below add base only.
                    For Each itemx As SII.SuministroFactEmitidas.DetalleIVAEmitidaType In Desg1.Sujeta.NoExenta.DesgloseIVA
                        gBase += getStringToDouble(itemx.BaseImponible)
                        gCuota += getStringToDouble(itemx.CuotaRepercutida)
                    Next
                Catch ex As Exception
                End Try
                'SIN DESGLOSE:Sujeta-> Exenta
                Try
                    If Not Desg1.Sujeta.Exenta Is Nothing Then
                        gTasa = "F.e"
                        For Each itemx As SII.SuministroFactEmitidas.DetalleExentaType In Desg1.Sujeta.Exenta
                            gBase += getStringToDouble(itemx.BaseImponible)
                        Next
                    End If
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try
        ' Any other item is treated as the with-breakdown type; if that cast throws, the Catch
        ' leaves 0 sums and "F".
        If EsSinDesglose = False Then
            Try
                Desg2 = rx.DatosFacturaEmitida.TipoDesglose.Item
                'CON DESGLOSE:Entrega(Sujeta->Exenta)
                Try
                    If Not Desg2.Entrega Is Nothing Then
                        ' The delivery part is read through the no-breakdown type, reusing the
                        ' same Sujeta/NoExenta/Exenta walk.
                        Desg1 = Desg2.Entrega
                        gTasa = "E"
                        'Sujeta No Exenta
                        Try
                            For Each itemx As SII.SuministroFactEmitidas.DetalleIVAEmitidaType In Desg1.Sujeta.NoExenta.DesgloseIVA
                                gBase += getStringToDouble(itemx.BaseImponible)
                                gCuota += getStringToDouble(itemx.CuotaRepercutida)
                            Next
                        Catch ex As Exception

                        End Try
                        Try
                            If Not Desg1.Sujeta.Exenta Is Nothing Then
                                gTasa = "E.e"
                                For Each itemx As SII.SuministroFactEmitidas.DetalleExentaType In Desg1.Sujeta.Exenta
                                    gBase += getStringToDouble(itemx.BaseImponible)
                                Next
                            End If
                        Catch ex As Exception

                        End Try

                    End If
                Catch ex As Exception
                End Try
                Try
                    ' Services are read after delivery, so an invoice with both keeps both in the
                    ' sums while the letter reflects services. For example, delivery base 100 and
                    ' tax 21 plus exempt services base 50 give base 150, tax 21 and the letter
                    ' "S.e".
                    If Desg2.PrestacionServicios IsNot Nothing Then
                        Dim Desg3 As SII.SuministroFactEmitidas.TipoSinDesglosePrestacionType

                        Desg3 = Desg2.PrestacionServicios
                        gTasa = "S"
                        Try
                            'CON DESGLOSE:PrestacionServicios->(Sujeta->NO Exenta)
                            For Each itemx As SII.SuministroFactEmitidas.DetalleIVAEmitidaPrestacionType In Desg3.Sujeta.NoExenta.DesgloseIVA
                                gBase += getStringToDouble(itemx.BaseImponible)
                                gCuota += getStringToDouble(itemx.CuotaRepercutida)
                            Next
                        Catch ex As Exception
                        End Try
                        'Prestación de Servicios Sujeta Exenta
                        Try
                            If Desg3.Sujeta.Exenta IsNot Nothing Then
                                gTasa = "S.e"
                                For Each itemx As SII.SuministroFactEmitidas.DetalleExentaType In Desg3.Sujeta.Exenta
                                    gBase += getStringToDouble(itemx.BaseImponible)
                                Next
                            End If
                        Catch ex As Exception

                        End Try

                    End If
                Catch ex As Exception
                End Try
            Catch ex As Exception

            End Try
        End If

        Try
            If EsSinDesglose Then
                iItem.SubItems(7).Text = gBase.ToString("#,###,##0.00")
            Else
                iItem.SubItems(7).Text = gBase.ToString("#,###,##0.00")
            End If
        Catch ex As Exception
            iItem.SubItems(7).Text = ""
        End Try
        Try
            iItem.SubItems(8).Text = gCuota.ToString("#,###,##0.00")
        Catch ex As Exception
            iItem.SubItems(8).Text = ""
        End Try
        ' The letter is written for every non-annulled row; issued invoices add nothing to
        ' gCuotasD.
        iItem.SubItems(9).Text = gTasa
        'Compiamos a las cantidades generales
        gBases += gBase
        gCuotas += gCuota
    End Sub
    ''' <summary>
    ''' Replaces periods with commas, then the implicit String-to-Double conversion parses with the
    ''' current culture; under a comma-decimal culture "1234.56" becomes "1234,56" and parses to
    ''' 1234.56. Nothing or unparsable text returns 0 through the Catch.
    ''' </summary>
    Private Function getStringToDouble(z As String) As Double
        Dim fAux As Double = 0
        Try
            fAux = z.Replace(".", ",")
            Return fAux
        Catch ex As Exception
            Return fAux
        End Try
    End Function
    ''' <summary>
    ''' Returns True without calling the remote service under ModoDiseño or when TALDATIA was set at
    ''' load. Otherwise it asks the service to validate TextBox1's NIF, and any failure shows a
    ''' message and returns False.
    ''' </summary>
    Private Function ValidarNIF() As Boolean
        'Debug?
        If ModoDiseño() Then
            ValidarNIF = True
        ElseIf TALDATIA Then
            ValidarNIF = True
        Else
            Me.Refresh()
            Dim Acceso As Boolean = False
            'Lanzamos la consulta
            Dim oRespuesta As New MIVOTRA.api.ValidarNIFResponse
            Dim Consulta As New MIVOTRA.api.ValidarNIFRequest
            Dim Cuerpo As New MIVOTRA.api.ValidarNIFRequestBody
            Dim oBinding As New System.ServiceModel.BasicHttpBinding
            With oBinding
                .Security.Mode = ServiceModel.BasicHttpSecurityMode.Transport
                ' No client certificate for this service; only transport encryption is requested.
                .Security.Transport.ClientCredentialType = ServiceModel.HttpClientCredentialType.None
                .MaxReceivedMessageSize = 1000000
            End With
            Dim gEndPoint As String = "https://services-host.example/api/jservices.asmx"
            ' The trimmed NIF is sent as CLI.
            Cuerpo.CLI = TextBox1.Text.Trim
            Consulta.Body = New MIVOTRA.api.ValidarNIFRequestBody
            Consulta.Body = Cuerpo
            Dim cliente As New MIVOTRA.api.JServicesSoapClient(oBinding, New ServiceModel.EndpointAddress(gEndPoint))
            Me.Refresh()
            Try
                Acceso = cliente.MIVOTRA_api_JServicesSoap_ValidarNIF(Consulta).Body.ValidarNIFResult
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Acción Cancelada")
            End Try
            ' Close sits outside the Try, so it runs whether or not the call failed.
            cliente.Close()
            cliente = Nothing
            Return Acceso
        End If
    End Function

    ''' <summary>
    ''' True when the executable path contains "\BIN\DEBUG\" after its first character, e.g. a build
    ''' output folder, and also when reading the path throws.
    ''' </summary>
    Private Function ModoDiseño() As Boolean
        Try
            If System.Windows.Forms.Application.ExecutablePath.ToUpper.IndexOf("\BIN\DEBUG\") > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Runs one full query synchronously with the form disabled and the list hidden. The totals
    ''' must be zeroed before dispatch because the Procesa routines only add to them, and they are
    ''' displayed only after the query returns.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.ListView1.Items.Clear()
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        Label9.Text = "Consultando autorización ..."
        ListView1.Visible = False
        txtBases.Text = ""
        txtCuotas.Text = ""
        txtDeducible.Text = ""
        Me.Refresh()
        Label9.Text = "Consultando datos a la AEAT"
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        'Iniciamos los valores generales
        gBases = 0
        gCuotas = 0
        gCuotasD = 0
        Dim Tc As Integer = ComboBox3.SelectedIndex
        ' Index 1 selects received invoices; any other index, including -1, selects issued
        ' invoices.
        Select Case Tc
            Case 1 'Facturas recibidas
                prepararconsultaR()
            Case Else 'Facturas Emitidas
                prepararconsulta()
        End Select
        ' After a failed query these show whatever was summed before the error.
        txtBases.Text = gBases.ToString("#,###,##0.00")
        txtCuotas.Text = gCuotas.ToString("#,###,##0.00")
        txtDeducible.Text = gCuotasD.ToString("#,###,##0.00")
        'Mostramos el número de registros
        Try
            ' The row count includes annulled invoices, which add nothing to the totals.
            Label10.Text = ListView1.Items.Count.ToString
        Catch ex As Exception
            Label10.Text = ""
        End Try

        ListView1.Visible = True
        ' Mono lays out the column headers replaced while the list was hidden only on an update
        ' made once it is shown again; without it they stay hidden and cannot be clicked.
        ListView1.BeginUpdate()
        ListView1.EndUpdate()
        Me.Refresh()
        Me.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

#Region "ListView1"
    'Ordenar por column
    Private lvwColumnSorter As ListViewColumnSorter

    ''' <summary>
    ''' Relies on lvwColumnSorter having been created and assigned in Form1_Load. The resulting row
    ''' order is what export and printing use.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Determine whether the column is the same as the last column clicked.
        If e.Column = lvwColumnSorter.SortColumn Then
            ' Reverse the current sort direction for this column.
            If lvwColumnSorter.Order = Windows.Forms.SortOrder.Ascending Then
                lvwColumnSorter.Order = Windows.Forms.SortOrder.Descending
            Else
                lvwColumnSorter.Order = Windows.Forms.SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            lvwColumnSorter.SortColumn = e.Column
            lvwColumnSorter.Order = Windows.Forms.SortOrder.Ascending
        End If
        ' Perform the sort with these new sort options.
        Me.ListView1.Sort()
    End Sub
#End Region

#Region "Imprimir"
    ''' <summary>
    ''' Prints landscape through a maximised preview, and only when there are rows; PrintPage does
    ''' the drawing.
    ''' </summary>
    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
        If ListView1.Items.Count > 0 Then
            PrintDocument1.DefaultPageSettings.Landscape = True
            Dim ppvw As New PrintPreviewDialog
            ppvw.Document = PrintDocument1
            ppvw.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            ppvw.WindowState = FormWindowState.Maximized
            ppvw.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Only Details view draws anything; in other views pages come out blank and a single page is
    ''' produced.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        If ListView1.View = View.Details Then
            PrintDetails(e)
        End If
    End Sub

    ''' <summary>
    ''' Draws one page of the list as a grid. intI and intCurrentPage are Static, so they persist
    ''' between PrintPage calls and let the next page resume at the first row that did not fit; both
    ''' return to 0 after the last page.
    ''' </summary>
    Private Sub PrintDetails(ByRef ee As System.Drawing.Printing.PrintPageEventArgs)
        Static intI As Int32 = 0
        Dim intJ As Int32
        Static intCurrentPage As Int32 = 0
        Dim g As Graphics = Me.CreateGraphics()
        ' The DPI comes from the form's screen graphics, not the printer, and scales the offset
        ' and padding below; at 96 DPI the offset is -0.5, and at 120 DPI it is -0.625.
        Dim xDpiX As Int32 = g.DpiX
        Dim xDpiY As Int32 = g.DpiY
        g.Dispose()
        Dim r As Rectangle = Rectangle.Empty
        Dim intOffsetX As Single = CSng(-0.5 * (xDpiX / 96))    ' ListView Always has Start X of -0.5 inch w.r.t. PrintPageEventArgs.MarginBounds.X
        ' Header height is font height plus padding, e.g. a 13-pixel font at 96 DPI gives 13 + 10
        ' = 23.
        Dim intCellHeight As Single = CSng(ListView1.Font.Height + 10 * (xDpiX / 96))
        Dim sf As New StringFormat
        'Line Start X & Y
        Dim intLineX As Int32
        Dim intLineY As Int32
        Dim intImageWidth As Int32
        ' The page number is measured here, before the increment below, for centring at the
        ' bottom.
        Dim folio As String = intCurrentPage
        Dim sizeFolio As Single = ee.Graphics.MeasureString(folio, ListView1.Font).Width
        sf.FormatFlags = StringFormatFlags.NoWrap
        sf.Trimming = StringTrimming.EllipsisCharacter
        sf.LineAlignment = StringAlignment.Center
        'Set the CurrentPage
        intCurrentPage += 1
        'Loop through & Print Column Text
        intLineX = ee.MarginBounds.X
        intLineY = ee.MarginBounds.Y
        For intJ = 0 To ListView1.Columns.Count - 1
            r.X = intLineX
            r.Y = intLineY
            r.Width = ListView1.Columns(intJ).Width
            r.Height = intCellHeight
            'Format & Print Header Cell
            ee.Graphics.FillRectangle(Brushes.LightGray, r)
            ee.Graphics.DrawRectangle(Pens.DarkGray, r)
            r.X += intOffsetX
            r.Width -= intOffsetX
            ee.Graphics.DrawString(ListView1.Columns(intJ).Text, ListView1.Font, Brushes.Black, r, sf)
            intLineX += r.Width + intOffsetX
        Next
        'Increment LineY
        intLineY += intCellHeight
        'Loop thru & Print Item Rows
        For intI = intI To ListView1.Items.Count - 1
            Dim lvi As ListViewItem = ListView1.Items(intI)
            'reset LineX
            intLineX = ee.MarginBounds.X
            'Check for CellHeight with LineY
            If intLineY + lvi.Bounds.Height > ee.MarginBounds.Bottom Then
                ee.HasMorePages = True
                sf.Dispose()
                ee.Graphics.DrawString(intCurrentPage, ListView1.Font, Brushes.Black, (ee.PageBounds.Width - sizeFolio) / 2, ee.PageBounds.Bottom - (ListView1.Font.Height * 2))
                Exit Sub
            End If
            intImageWidth = 0
            ' In the first column the text is shifted right by the small image width when an image
            ' list is set.
            If ListView1.SmallImageList IsNot Nothing Then
                If Not String.IsNullOrEmpty(lvi.ImageKey) Then
                    ee.Graphics.DrawImage(ListView1.SmallImageList.Images(lvi.ImageKey), intLineX, intLineY)
                ElseIf lvi.ImageIndex >= 0 Then
                    ee.Graphics.DrawImage(ListView1.SmallImageList.Images(lvi.ImageIndex), intLineX, intLineY)
                End If
                intImageWidth = ListView1.SmallImageList.ImageSize.Width
            End If
            'Loop through SubItems & Print
            For intJ = 0 To ListView1.Columns.Count - 1
                r.X = intLineX
                r.Y = intLineY
                r.Width = ListView1.Columns(intJ).Width
                r.Height = lvi.Bounds.Height
                'Print cell borders if GridLines are turned on
                If ListView1.GridLines Then
                    ee.Graphics.DrawRectangle(Pens.DarkGray, r)
                End If
                If intJ = 0 Then
                    r.X += intImageWidth
                End If
                r.X += intOffsetX
                r.Width -= intOffsetX
                ' Rows with fewer subitems than columns leave the extra cells blank.
                If intJ < lvi.SubItems.Count Then
                    ee.Graphics.DrawString(lvi.SubItems(intJ).Text, ListView1.Font, Brushes.Black, r, sf)
                    'Print ListView item
                End If
                intLineX += r.Width + intOffsetX
            Next
            intLineY += lvi.Bounds.Height
        Next
        ' Last page: its number is printed and both statics are reset, so a later print or preview
        ' starts again at row 0 and page 1.
        ee.Graphics.DrawString(intCurrentPage, ListView1.Font, Brushes.Black, (ee.PageBounds.Width - sizeFolio) / 2, ee.PageBounds.Bottom - (ListView1.Font.Height * 2))
        'Center Page
        sf.Dispose()
        intI = 0
        intCurrentPage = 0
    End Sub
#End Region

    ''' <summary>
    ''' Reloads the default certificate and refreshes the holder fields and the title from it.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        PonerCertificado()
    End Sub
End Class
