''' <summary>
''' Checks that getPeriodo picks the month member from a date whatever its day, and that
''' SerializarRespuesta writes a response object as XML named after its type.
''' </summary>
Public Class JUtilesTests

    <Fact>
    Public Sub GetPeriodo_DaElMesDeLaFecha()
        Assert.Equal(TipoPeriodoType.Item01, JUtiles.getPeriodo(#1/31/2017#))
        Assert.Equal(TipoPeriodoType.Item03, JUtiles.getPeriodo(#3/15/2017#))
        Assert.Equal(TipoPeriodoType.Item12, JUtiles.getPeriodo(#12/1/2017#))
    End Sub

    <Fact>
    Public Sub SerializarRespuesta_GuardaLaRespuestaYAvisaSiEsDeOtroTipo()
        Dim fichero = IO.Path.Combine(IO.Path.GetTempPath(), "respuesta_sii_prueba.xml")
        JUtiles.SerializarRespuesta(New RespuestaLRFEmitidasType(), fichero)
        Assert.Equal("RespuestaLRFEmitidasType", Xml.Linq.XDocument.Load(fichero).Root.Name.LocalName)
        Dim avisos As New List(Of String)
        Aceptar(avisos)
        ' An object of another type must raise exactly one message box rather than an exception.
        JUtiles.SerializarRespuesta("no es una respuesta", fichero)
        Assert.Single(avisos)
    End Sub
End Class
