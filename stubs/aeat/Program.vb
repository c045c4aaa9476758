' Stand-in for the AEAT SII web service, for the issued (fe) and received (fr) invoice ledger queries
' of www1.agenciatributaria.gob.es (production) and www7.aeat.es (Pruebas). It serves HTTPS on
' 127.0.0.1:443 and asks for a client certificate; without one it answers 403 with an HTML page, as
' the real service does. A query is answered with the records of its ledger file (produccion.xml or
' pruebas.xml, by the host asked) whose book, titular NIF, year and period match the query's.
' Arguments: the server certificate and its key, as PEM files.

Module Program
    ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    ReadOnly Sii As XNamespace = "https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"
    ReadOnly SiiLRRC As XNamespace = "https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"
    ' Elements of an answered record that belong to RespuestaConsultaLR.xsd; the rest are in
    ' SuministroInformacion.xsd.
    ReadOnly DeLaRespuesta As String() = {"IDFactura", "DatosFacturaEmitida", "DatosFacturaRecibida", "DatosPresentacion", "EstadoFactura", "EstadoRegistro", "DescripcionErrorRegistro"}

    Sub Main(args As String())
        Dim certificado = X509Certificate2.CreateFromPemFile(args(0), args(1))
        Dim constructor = WebApplication.CreateBuilder()
        constructor.WebHost.ConfigureKestrel(
            Sub(kestrel) kestrel.Listen(IPAddress.Loopback, 443,
                Sub(escucha) escucha.UseHttps(
                    Sub(https)
                        https.ServerCertificate = certificado
                        https.ClientCertificateMode = ClientCertificateMode.AllowCertificate
                        ' Any client certificate identifies the caller here.
                        https.ClientCertificateValidation = Function(c, cadena, errores) True
                    End Sub)))
        Dim aplicacion = constructor.Build()
        aplicacion.MapPost("/wlpl/SSII-FACT/ws/{libro}/{servicio}", AddressOf Consultar)
        aplicacion.Run()
    End Sub

    Async Function Consultar(contexto As HttpContext) As Task
        ' Each query gets a connection of its own, so the certificate it presents is the one chosen.
        contexto.Response.Headers.Connection = "close"
        If contexto.Connection.ClientCertificate Is Nothing Then
            contexto.Response.StatusCode = 403
            contexto.Response.ContentType = "text/html; charset=utf-8"
            Await contexto.Response.WriteAsync("<html><head><title>403 Forbidden</title></head><body><h1>Forbidden</h1><p>Se requiere un certificado electrónico.</p></body></html>")
            Return
        End If
        Dim libro = contexto.Request.RouteValues("libro").ToString()
        Dim clase = If(libro = "fe", "Emitidas", "Recibidas")
        Dim peticion = Await XDocument.LoadAsync(contexto.Request.Body, LoadOptions.None, contexto.RequestAborted)
        Dim cabecera = peticion.Descendants(Sii + "Cabecera").First()
        Dim nif = cabecera.Element(Sii + "Titular").Element(Sii + "NIF").Value
        Dim ejercicio = peticion.Descendants(Sii + "Ejercicio").First().Value
        Dim periodo = peticion.Descendants(Sii + "Periodo").First().Value
        Dim fichero = If(contexto.Request.Host.Host = "www7.aeat.es", "pruebas.xml", "produccion.xml")
        Dim registros = XDocument.Load(IO.Path.Combine(AppContext.BaseDirectory, fichero)).Root.Elements(If(libro = "fe", "Emitida", "Recibida")).
            Where(Function(f) f.@NIF = nif AndAlso f.@Ejercicio = ejercicio AndAlso f.@Periodo = periodo).
            Select(Function(f) New XElement(SiiLRRC + ("RegistroRespuestaConsultaLRFacturas" & clase), f.Elements().Select(AddressOf ConEspacios))).ToList()
        Dim respuesta As New XElement(SiiLRRC + ("RespuestaConsultaLRFacturas" & clase),
            New XAttribute(XNamespace.Xmlns + "siiLRRC", SiiLRRC), New XAttribute(XNamespace.Xmlns + "sii", Sii),
            cabecera,
            New XElement(SiiLRRC + "IndicadorPaginacion", "N"),
            New XElement(SiiLRRC + "ResultadoConsulta", If(registros.Count > 0, "ConDatos", "SinDatos")),
            registros)
        contexto.Response.ContentType = "text/xml; charset=utf-8"
        Await contexto.Response.WriteAsync(New XDocument(New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "env", Soap), New XElement(Soap + "Body", respuesta))).ToString())
    End Function

    ''' <summary>The ledger's element, with the record's namespaces put on it and on its children.</summary>
    Function ConEspacios(elemento As XElement) As XElement
        Dim espacio = If(DeLaRespuesta.Contains(elemento.Name.LocalName), SiiLRRC, Sii)
        Return New XElement(espacio + elemento.Name.LocalName, elemento.Nodes().Select(Function(n) If(TypeOf n Is XElement, ConEspacios(n), n)))
    End Function
End Module
