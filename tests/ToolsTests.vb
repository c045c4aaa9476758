''' <summary>
''' Checks that the rectification criteria keep codes such as "01" as text, and that
''' FileToBase64String reads a file another stream holds open.
''' </summary>
Public Class ToolsTests

    <Fact>
    Public Sub CriteriosDeRectificacion_ConservanElCeroDelCodigo()
        Assert.Equal({"01", "02", "03", "04"}, {aComSII.CriteriosDeRectificacion.Criterio01.codigo, aComSII.CriteriosDeRectificacion.Criterio02.codigo,
                                               aComSII.CriteriosDeRectificacion.Criterio03.codigo, aComSII.CriteriosDeRectificacion.Criterio04.codigo})
    End Sub

    <Fact>
    Public Sub FileToBase64String_LeeUnFicheroAbiertoParaLectura()
        Dim fichero = IO.Path.Combine(IO.Path.GetTempPath(), "base64_prueba.txt")
        IO.File.WriteAllText(fichero, "SII")
        Using abierto As New IO.FileStream(fichero, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
            ' "U0lJ" is the Base64 of the three bytes of "SII". The read must succeed while a
            ' FileShare.Read handle stays open.
            Assert.Equal("U0lJ", aComSII.FileToBase64String(fichero))
        End Using
    End Sub
End Class
