''' <summary>
''' Checks the result list's sorting by column header, printing and CSV export. Header clicks are
''' raised by calling ListView.OnColumnClick through reflection. Printing is observed through a
''' PrintPage handler added around a press of btPrint. The preview and save dialogs are answered by
''' timers armed before each press.
''' </summary>
Public Class ListadoTests

    <Fact>
    Public Sub PulsarCabecera_OrdenaPorLaColumnaYUnSegundoClicInvierte()
        Using ventana = AbrirForm1()
            Consultar(ventana, 0, "01")
            PulsarCabecera(ventana, 5)
            ' The first click sorts ascending, with the empty counterpart first, and a second
            ' click on the same column reverses the order.
            Assert.Equal({"", "CLIENTE DOS SA", "CLIENTE UNO SL", "CLIENTE UNO SL", "DISTRIBUCIONES EUROPA GMBH", "SERVICIOS TRES SL"}, Filas(ventana, 5))
            PulsarCabecera(ventana, 5)
            Assert.Equal({"SERVICIOS TRES SL", "DISTRIBUCIONES EUROPA GMBH", "CLIENTE UNO SL", "CLIENTE UNO SL", "CLIENTE DOS SA", ""}, Filas(ventana, 5))
        End Using
    End Sub

    <Fact>
    Public Sub ListViewColumnSorter_ComparaLaColumnaSegunElOrden()
        Dim a As New ListViewItem({"2", "a"})
        Dim b As New ListViewItem({"1", "B"})
        Dim comparador As New ListViewColumnSorter()
        comparador.SortColumn = 1
        comparador.Order = SortOrder.Ascending
        ' Column 1 compares "a" with "B". An ordinal comparison would put "B" first, so ascending
        ' here demands a case-insensitive or culture comparison. Column 0 would give the opposite
        ' answer.
        Assert.True(comparador.Compare(a, b) < 0)
        comparador.Order = SortOrder.Descending
        Assert.True(comparador.Compare(a, b) > 0)
        comparador.Order = SortOrder.None
        ' With no order, every pair compares equal.
        Assert.Equal(0, comparador.Compare(a, b))
    End Sub

    ''' <summary>Presses Imprimir and closes the preview; gives HasMorePages of each page printed.</summary>
    Private Shared Function Imprimir(ByVal ventana As Form1, ByRef apaisado As Boolean) As List(Of Boolean)
        Dim paginas As New List(Of Boolean)
        Dim apaisada As Boolean
        ' Handlers run in the order added, so this one, added last, sees the HasMorePages and
        ' orientation that earlier handlers set for the page.
        Dim anotar As Drawing.Printing.PrintPageEventHandler = Sub(s, e)
                                                                   paginas.Add(e.HasMorePages)
                                                                   apaisada = e.PageSettings.Landscape
                                                               End Sub
        AddHandler ventana.PrintDocument1.PrintPage, anotar
        ' Showing the preview renders the pages, raising PrintPage, and closing it ends the press.
        Responder(Function(f) TypeOf f Is PrintPreviewDialog, Sub(p) p.Close())
        ventana.btPrint.PerformClick()
        ' Removing the handler keeps a second Imprimir from recording each page twice.
        RemoveHandler ventana.PrintDocument1.PrintPage, anotar
        apaisado = apaisada
        Return paginas
    End Function

    <Fact>
    Public Sub Imprimir_MuestraLaVistaPreviaApaisada()
        Using ventana = AbrirForm1()
            Consultar(ventana, 0, "01")
            Dim apaisado As Boolean
            Assert.Equal({False}, Imprimir(ventana, apaisado))
            ' Six rows fit one page, so the single entry is False, and the page is landscape.
            Assert.True(apaisado)
        End Using
    End Sub

    <Fact>
    Public Sub Imprimir_ListaLarga_SigueEnLasPaginasSiguientesYLaSegundaVezEmpiezaDeNuevo()
        Using ventana = AbrirForm1()
            ' 150 rows are more than one page holds.
            For i = 1 To 150
                ventana.ListView1.Items.Add(New ListViewItem({"fila " & i, "A-" & i}))
            Next
            Dim apaisado As Boolean
            Dim primera = Imprimir(ventana, apaisado)
            Assert.True(primera.Count > 1)
            ' Every page but the last continues.
            Assert.Equal(Enumerable.Repeat(True, primera.Count - 1).Concat({False}), primera)
            ' A second print must repeat the same sequence, so printing starts again from the
            ' first row.
            Assert.Equal(primera, Imprimir(ventana, apaisado))
        End Using
    End Sub

    <Fact>
    Public Sub Exportar_EscribeCabecerasYFilasEnElOrdenDeLaLista()
        Dim destino = IO.Path.Combine(IO.Path.GetTempPath(), "Exportacion_sii_prueba.csv")
        IO.File.Delete(destino)
        Using ventana = AbrirForm1()
            Consultar(ventana, 0, "01")
            PulsarCabecera(ventana, 2)
            ' Two clicks sort column 2, Serie+Numero, descending. The export must follow this
            ' displayed order, A-2017-006 first and A-2017-001 last.
            PulsarCabecera(ventana, 2)
            Responder("Destino del fichero de exportación",
                      Sub(d)
                          ' The save dialog's file-name combo box starts with Exportacion_sii.csv.
                          ' The test replaces it with the full path and presses Save.
                          d.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "Exportacion_sii.csv").Text = destino
                          Boton(d, "Save").PerformClick()
                      End Sub)
            ventana.btExportar.PerformClick()
        End Using
        Dim lineas = IO.File.ReadAllText(destino).Split({Environment.NewLine}, StringSplitOptions.None)
        Assert.Equal("Enviada;Expedida;Serie+Numero;Estado;Tipo;Contraparte;Total;Bases;Cuotas;D;F.Oper.;Errores", lineas(0))
        ' Fields are separated by ";", and empty fields keep their place, as with the counterpart
        ' and operation date here.
        Assert.Equal("31-01-2017 18:20:00;30-01-2017;A-2017-006;Aceptado con errores;F2;;96.80;80,00;16,80;F;;La fecha de operación es posterior a la de expedición", lineas(1))
        Assert.Equal("06-01-2017 10:15:00;05-01-2017;A-2017-001;Correcta;F1;CLIENTE UNO SL;176.25;150,00;26,25;F;05-01-2017;", lineas(6))
        ' One header and six rows give 7 parts, so no line break follows the last row.
        Assert.Equal(7, lineas.Length)
    End Sub
End Class
