<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the program's modal windows as a user would: a timer, started before the call that
''' opens one, waits for the window by its title and then acts on it.
''' </summary>
Friend Module Ventanas

    Sub Responder(ByVal titulo As String, ByVal accion As Action(Of Form))
        Dim reloj As New Timer()
        reloj.Interval = 100
        AddHandler reloj.Tick, Sub()
                                   Dim abierta = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Text = titulo AndAlso f.Visible)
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

    ''' <summary>Opens Form1 as the program does, choosing the first certificate offered.</summary>
    Function AbrirForm1() As Form1
        Dim ventana As New Form1()
        Responder("Certificados", Sub(d) Boton(d, "Aceptar").PerformClick())
        ventana.Show()
        Return ventana
    End Function
End Module
