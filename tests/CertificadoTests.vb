''' <summary>
''' Checks how the window takes the titular from the certificate chosen at start, and how
''' certificates are looked up by file, name and index. AbrirForm1 arms the chooser's answer before
''' the window shows. The test then reads the NIF box, the name box and the window title. The second
''' test adds a certificate to the current user's personal store for its run and removes it in
''' Finally.
''' </summary>
Public Class CertificadoTests

    <Fact>
    Public Sub Elegir_SujetoConIdentificadorDeOrganizacion_RellenaNifNombreYTitulo()
        Dim ofrecidos As New List(Of String)
        ' TextBox1 must hold only B12345678, without the VATES- prefix of the subject.
        Using ventana = AbrirForm1("VATES-B12345678", ofrecidos)
            Assert.Equal("B12345678", ventana.TextBox1.Text)
            Assert.Equal("EMPRESA DE PRUEBAS SL", ventana.TextBox2.Text)
            Dim titular As New X509Certificate2(Fichero("titular.crt"))
            Assert.Contains("[ VATES-B12345678 ]", ventana.Text)
            ' The title ends with the certificate's expiry in brackets, formatted by
            ' DateTime.ToString.
            Assert.EndsWith("[" & titular.NotAfter.ToString & "]", ventana.Text)
        End Using
        ' Only certificates whose key usage allows digital signature are offered.
        Assert.Contains(ofrecidos, Function(s) s.Contains("EMPRESA DE PRUEBAS SL"))
        Assert.DoesNotContain(ofrecidos, Function(s) s.Contains("SIN FIRMA"))
    End Sub

    <Fact>
    Public Sub Elegir_SujetoConCifEnElCN_RellenaNifYNombre()
        Dim cif As New X509Certificate2(Fichero("cif.crt"))
        Using almacen As New X509Store(StoreName.My, StoreLocation.CurrentUser)
            almacen.Open(OpenFlags.ReadWrite)
            almacen.Add(cif)
            Try
                ' Here the NIF comes from "CIF B12345678" inside the CN, and the title shows the
                ' whole CN between brackets.
                Using ventana = AbrirForm1("CIF B12345678")
                    Assert.Equal("B12345678", ventana.TextBox1.Text)
                    Assert.Equal("EMPRESA PRUEBAS SL", ventana.TextBox2.Text)
                    Assert.Contains("[ ENTIDAD EMPRESA PRUEBAS SL - CIF B12345678 - NOMBRE PRUEBA ]", ventana.Text)
                End Using
            Finally
                ' Remove runs even when an assertion fails, so other tests' choosers do not list
                ' this certificate.
                almacen.Remove(cif)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub CancelarElSelector_DejaLasCajasComoEstaban()
        Using ventana = AbrirForm1()
            ' Button2 must open the chooser titled Certificados. Cancelling it must leave the
            ' boxes filled at start unchanged.
            Responder("Certificados", Sub(d) Boton(d, "Cancelar").PerformClick())
            ventana.Button2.PerformClick()
            Assert.Equal("B12345678", ventana.TextBox1.Text)
            Assert.Equal("EMPRESA DE PRUEBAS SL", ventana.TextBox2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GetCertificado_PorFicheroNombreEIndice()
        Dim pfx = Fichero("titular.pfx")
        Dim clave = IO.File.ReadAllText(Fichero("titular.clave"))
        Assert.Contains("VATES-B12345678", MIVOTRA_SII.JUtiles.getCertificado(pfx, clave).Subject)
        ' A wrong password gives Nothing, not an exception.
        Assert.Null(MIVOTRA_SII.JUtiles.getCertificado(pfx, "otra clave"))
        Assert.Contains("VATES-B12345678", MIVOTRA_SII.JUtiles.getCertificado("EMPRESA DE PRUEBAS SL").Subject)
        Assert.Null(MIVOTRA_SII.JUtiles.getCertificado("EMPRESA QUE NO EXISTE"))
        ' By index, 0 must find a certificate, and 99, beyond those present, gives Nothing.
        Assert.NotNull(MIVOTRA_SII.JUtiles.getCertificado(0))
        Assert.Null(MIVOTRA_SII.JUtiles.getCertificado(99))
    End Sub
End Class
