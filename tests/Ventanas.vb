<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the program's modal windows as a user would: a timer, started before the call that
''' opens one, waits for the window and then acts on it.
''' </summary>
Friend Module Ventanas

    Sub Responder(ByVal titulo As String, ByVal accion As Action(Of Form))
        Responder(Function(f) f.Text = titulo, accion)
    End Sub

    Sub Responder(ByVal cual As Func(Of Form, Boolean), ByVal accion As Action(Of Form))
        Dim reloj As New Timer()
        reloj.Interval = 100
        AddHandler reloj.Tick, Sub()
                                   Dim abierta = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso cual(f))
                                   If abierta IsNot Nothing Then
                                       reloj.Stop()
                                       accion(abierta)
                                   End If
                               End Sub
        reloj.Start()
    End Sub

    Function Boton(ByVal ventana As Control, ByVal texto As String) As Button
        For Each hijo As Control In ventana.Controls
            If TypeOf hijo Is Button AndAlso hijo.Text = texto Then Return hijo
            Dim dentro = Boton(hijo, texto)
            If dentro IsNot Nothing Then Return dentro
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Answers the next message box (MsgBox), noting its text in avisos. Mono's message box draws
    ''' its text itself, and keeps it in its field msgbox_text.
    ''' </summary>
    Sub Aceptar(ByVal avisos As List(Of String))
        Responder(Function(f) f.GetType().Name = "MessageBoxForm",
                  Sub(m)
                      avisos.Add(m.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m))
                      m.Close()
                  End Sub)
    End Sub

    ''' <summary>
    ''' Answers the certificate chooser: selects the certificate whose subject holds parteSujeto and
    ''' presses Aceptar, after noting in ofrecidos the subjects it lists.
    ''' </summary>
    Sub Elegir(ByVal parteSujeto As String, Optional ByVal ofrecidos As List(Of String) = Nothing)
        Responder("Certificados", Sub(d)
                                      For Each fila As ListViewItem In d.Controls.OfType(Of ListView)().First().Items
                                          ofrecidos?.Add(fila.Text)
                                          fila.Selected = fila.Text.Contains(parteSujeto)
                                      Next
                                      Boton(d, "Aceptar").PerformClick()
                                  End Sub)
    End Sub

    ''' <summary>Opens Form1 as the program does, choosing the titular's certificate.</summary>
    Function AbrirForm1(Optional ByVal parteSujeto As String = "VATES-B12345678", Optional ByVal ofrecidos As List(Of String) = Nothing) As Form1
        Dim ventana As New Form1()
        Elegir(parteSujeto, ofrecidos)
        ventana.Show()
        Return ventana
    End Function

    ''' <summary>Consultar for 2017 and the period given, in the ledger given (0 issued, 1 received).</summary>
    Sub Consultar(ByVal ventana As Form1, ByVal libro As Integer, ByVal periodo As String, Optional ByVal pruebas As Boolean = False)
        ventana.ComboBox1.SelectedItem = "2017"
        ventana.ComboBox2.SelectedItem = periodo
        ventana.ComboBox3.SelectedIndex = libro
        ventana.CheckBox1.Checked = pruebas
        ventana.Button1.PerformClick()
    End Sub

    ''' <summary>The columns given of each row, joined by "|".</summary>
    Function Filas(ByVal ventana As Form1, ParamArray columnas As Integer()) As String()
        Return ventana.ListView1.Items.Cast(Of ListViewItem)().Select(Function(f) String.Join("|", columnas.Select(Function(c) f.SubItems(c).Text))).ToArray()
    End Function

    ''' <summary>A click on the header of the column given, as the list raises it.</summary>
    Sub PulsarCabecera(ByVal ventana As Form1, ByVal columna As Integer)
        GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ventana.ListView1, {New ColumnClickEventArgs(columna)})
    End Sub

    ''' <summary>A file that stubs/start made.</summary>
    Function Fichero(ByVal nombre As String) As String
        Return IO.Path.Combine("/var/lib/consultasii", nombre)
    End Function
End Module
