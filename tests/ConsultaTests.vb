''' <summary>
''' Runs 2017 queries against the local aeat stub and checks the list rows and the totals boxes. The
''' stub answers from produccion.xml, or from pruebas.xml when the Pruebas box is ticked, filtered
''' by the titular's NIF, year and period. Each test arms the answer to a message box before the
''' click that raises it.
''' </summary>
Public Class ConsultaTests

    <Fact>
    Public Sub Consultar_Emitidas_ListaElPeriodoDelTitularConSusTotales()
        Using ventana = AbrirForm1()
            Consultar(ventana, 0, "01")
            ' Column 6 shows the total with a decimal point. Columns 7 and 8 use a thousands point
            ' and a decimal comma. The annulled invoice fills neither.
            Assert.Equal({"A-2017-001|Correcta|176.25|150,00|26,25|F|",
                          "A-2017-002|Correcta|542.00|500,00|42,00|F.e|",
                          "A-2017-003|Correcta|1694.00|1.400,00|294,00|E|",
                          "A-2017-004|Correcta|726.00|600,00|126,00|S|",
                          "A-2017-005|Anulada|1210.00||||",
                          "A-2017-006|Aceptado con errores|96.80|80,00|16,80|F|La fecha de operación es posterior a la de expedición"},
                         Filas(ventana, 2, 3, 6, 7, 8, 9, 11))
            ' Bases 150 + 500 + 1400 + 600 + 80 = 2730, and quotas 26.25 + 42 + 294 + 126 + 16.80
            ' = 505.05. The annulled invoice adds nothing.
            Assert.Equal("2.730,00", ventana.txtBases.Text)
            Assert.Equal("505,05", ventana.txtCuotas.Text)
            Assert.Equal("0,00", ventana.txtDeducible.Text)
            ' Label10 counts every row, the annulled one included, so it shows 6.
            Assert.Equal("6", ventana.Label10.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Consultar_Recibidas_SumaBasesCuotasYDeducible()
        Using ventana = AbrirForm1()
            Consultar(ventana, 1, "01")
            Assert.Equal({"OT-17-0001|1.200,00|230,00|115,00|15-01-2017|REF-0001",
                          "INV-5521|500,00|105,00|105,00|20-01-2017|REF-0002",
                          "AG-17/03|300,00|36,00|36,00|25-01-2017|REF-0003"},
                         Filas(ventana, 2, 7, 8, 9, 10, 11))
            ' Bases 1200 + 500 + 300 = 2000 and quotas 230 + 105 + 36 = 371. The deductible 115 +
            ' 105 + 36 = 256 is lower because the first invoice deducts only half its quota.
            Assert.Equal("2.000,00", ventana.txtBases.Text)
            Assert.Equal("371,00", ventana.txtCuotas.Text)
            Assert.Equal("256,00", ventana.txtDeducible.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Consultar_ConPruebas_RespondeElLibroDePruebas()
        Using ventana = AbrirForm1()
            ' With pruebas the request goes to the test host, and the stub then reads pruebas.xml.
            Consultar(ventana, 0, "01", pruebas:=True)
            Assert.Equal({"PR-0001|10,00|2,10|F", "PR-0002|20,00|0,00|S.e"}, Filas(ventana, 2, 7, 8, 9))
            Assert.Equal("30,00", ventana.txtBases.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Consultar_PeriodoSinFacturas_LoAvisaYDejaLosTotalesACero()
        Dim avisos As New List(Of String)
        Using ventana = AbrirForm1()
            ' The timer stops after the first message box it answers, so the second query needs
            ' its own Aceptar.
            Aceptar(avisos)
            Consultar(ventana, 0, "05")
            Aceptar(avisos)
            Consultar(ventana, 1, "05")
            Assert.Equal({"No existen datos con este criterio.", "No existen datos con este criterio."}, avisos)
            Assert.Empty(ventana.ListView1.Items)
            Assert.Equal("0,00", ventana.txtBases.Text)
            Assert.Equal("0,00", ventana.txtCuotas.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Consultar_SinCertificado_MuestraElRechazoYDejaLosTotalesACero()
        Dim avisos As New List(Of String)
        Dim ventana As New Form1()
        ' With the chooser cancelled no certificate is presented. The stub then answers 403 with
        ' an HTML page, and exactly one message must mention 403.
        Responder("Certificados", Sub(d) Boton(d, "Cancelar").PerformClick())
        ventana.Show()
        Using ventana
            Aceptar(avisos)
            Consultar(ventana, 0, "01")
            Assert.Contains("403", Assert.Single(avisos))
            Assert.Empty(ventana.ListView1.Items)
            Assert.Equal("0,00", ventana.txtBases.Text)
            Assert.Equal("0,00", ventana.txtCuotas.Text)
        End Using
    End Sub
End Class
