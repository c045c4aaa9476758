' Holds small shared helpers for the SII code: a DBNull test, the application folder, whole-file
' Base64 encoding, and a fixed table of rectification criteria stored as code and description
' pairs.
Namespace MIVOTRA_SII
''' <summary>
''' A code and its description.
''' </summary>
Friend Class Criterio
    Public Property codigo As String
    Public Property Detalle As String
    ''' <summary>
    ''' The code is kept as given, so "01" keeps its leading zero.
    ''' </summary>
    Public Sub New(ByVal _Codigo As String, ByVal _Detalle As String)
        codigo = _Codigo
        Detalle = _Detalle
    End Sub
End Class
Public Class aComSII

    ''' <summary>
    ''' Returns True only for DBNull; Nothing and every other value give False, and any exception
    ''' raised by the test also yields False.
    ''' </summary>
    Friend Function IsNull(ByVal obj As Object) As Boolean
        Dim Salida As Boolean = False
        Try
            Salida = IsDBNull(obj)
        Catch
            Salida = False
        End Try
        Return Salida
    End Function
    Friend Function AppPath() As String
        Return System.AppDomain.CurrentDomain.BaseDirectory
    End Function
    Friend Shared Function FileToBase64String(fileName As String) As String
        Dim base64String As String = ""

        ' If the file does not exist, the method returns the empty string instead of throwing.
        If My.Computer.FileSystem.FileExists(fileName) Then
            Using stream As New System.IO.FileStream(fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                ' Reads the whole file in a single call, so the Base64 text covers every byte from
                ' start to end.
                Dim arrImage As Byte() = New System.IO.BinaryReader(stream).ReadBytes(stream.Length)
                stream.Close()
                base64String = Convert.ToBase64String(arrImage)
            End Using
        End If

        Return base64String

    End Function
    ''' <summary>
    ''' Each of the four shared Criterio objects is created once, so every caller gets the same
    ''' instance for a given criterion.
    ''' </summary>
    Friend Structure CriteriosDeRectificacion
        Public Shared Criterio01 As New Criterio("01", "Se reflejan todos los detalles a rectificar de la factura original.")
        Public Shared Criterio02 As New Criterio("02", "Sólo se anotan los detalles ya rectificados.")
        Public Shared Criterio03 As New Criterio("03", "Rectificación por descuento por volumen de operaciones durante un periodo.")
        Public Shared Criterio04 As New Criterio("04", "Autorizadas por la Agencia Tributaria.")
    End Structure
End Class


End Namespace
