Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Serialization
Imports System.IO
Imports System.Security
Namespace MIVOTRA_SII
    ''' <summary>
    ''' Shared helpers for picking a signing certificate, saving responses and deriving periods.
    ''' Every getCertificado overload returns Nothing on failure instead of throwing, so callers
    ''' must test the result.
    ''' </summary>
    Public Class JUtiles
        ''' <summary>
        ''' Serializacion en Xml de un objeto
        ''' </summary>
        ''' <param name="oLRFE"></param>
        ''' <param name="Fichero"></param>
        ''' <remarks></remarks>
        Public Shared Sub SerializarRespuesta(ByVal oLRFE As Object, ByVal Fichero As String)
            Try
                ' The serializer is always built for RespuestaLRFEmitidasType, so oLRFE must be of
                ' that type; any other object makes Serialize fail and only a message box is
                ' shown.
                Dim xmlSerial As XmlSerializer = New XmlSerializer(GetType(SII.SuministroFactEmitidas.RespuestaLRFEmitidasType))
                ' FileMode.Create overwrites an existing file of the same name.
                Using fs As FileStream = New FileStream(Fichero, FileMode.Create)
                    xmlSerial.Serialize(fs, oLRFE)
                    fs.Flush()
                    fs.Close()
                End Using
            Catch ex As Exception
                ' Errors are shown to the user and not rethrown, so the caller cannot tell whether
                ' the file was written.
                MsgBox(ex.Message)
            End Try
        End Sub
        ''' <summary>
        ''' Recupera variable de coleccion de certificados
        ''' </summary>
        ''' <returns>retorna en la variable certificados las cetificados disponibles con extension para firma digital </returns>
        ''' <remarks></remarks>
        Private Shared Function GetAll() As X509Certificate2Collection
            Try
                Dim store As X509Store
                store = New X509Store(StoreName.My, StoreLocation.CurrentUser)
                ' OpenExistingOnly makes Open throw CryptographicException when the store does not
                ' exist; that case returns Nothing rather than an empty collection.
                store.Open(OpenFlags.OpenExistingOnly)
                Dim certificados As X509Certificate2Collection = store.Certificates
                Dim Cert As X509Certificate2Collection = New X509Certificate2Collection()
                For i As Integer = 0 To certificados.Count - 1
                    Dim extensiones As X509ExtensionEnumerator = certificados.Item(i).Extensions.GetEnumerator()
                    While extensiones.MoveNext()
                        Dim extension As X509Extension = extensiones.Current
                        ' The key usage extension is found by its OID value, whatever the system's
                        ' language. Certificates without such an extension are left out.
                        If extension.Oid.Value = "2.5.29.15" Then
                            ' Kept only if the DigitalSignature bit is set; other bits may be set
                            ' too. For example, DigitalSignature plus KeyEncipherment still
                            ' passes.
                            If (CType(extension, X509KeyUsageExtension).KeyUsages And X509KeyUsageFlags.DigitalSignature) = X509KeyUsageFlags.DigitalSignature Then
                                Cert.Add(certificados.Item(i))
                            End If
                        End If
                    End While
                Next
                store.Close()
                Return Cert
            Catch ex As System.Security.Cryptography.CryptographicException
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Muestra los certificados disponibles y devuelve el seleccionado
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetCertificateList() As X509Certificate2
            Dim oCert As X509Certificate2 = Nothing
            ' SingleSelection lets the user pick at most one certificate; cancelling the dialog
            ' gives an empty collection.
            Dim storeCerts As X509Certificate2Collection = X509Certificate2UI.SelectFromCollection(GetAll(), "Certificados", "Seleccione el certificado para firmar", X509SelectionFlag.SingleSelection)
            ' An empty selection leaves oCert as Nothing.
            If storeCerts.Count > 0 Then
                Dim Enumerador As X509Certificate2Enumerator = storeCerts.GetEnumerator()
                Enumerador.MoveNext()
                oCert = Enumerador.Current
            End If
            Return oCert
        End Function
        ''' <summary>
        ''' Recupera el Path de donde se este ejecutando la aplicación
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function AppPath() As String
            ' BaseDirectory is the application's folder, as in aComSII.AppPath, whatever the current
            ' directory.
            Return System.AppDomain.CurrentDomain.BaseDirectory
        End Function
        ''' <summary>
        ''' Obtiene el periodo a partir de una fecha
        ''' </summary>
        ''' <param name="fecha">Parametro fecha</param>
        ''' <returns>El periodo identificado utilizando un enumerado</returns>
        ''' <remarks></remarks>
        Public Shared Function getPeriodo(ByVal fecha As Date) As SII.SuministroFactEmitidas.TipoPeriodoType
            ' Month runs 1 to 12, so a date in March gives 2. This holds only while
            ' TipoPeriodoType declares the months in calendar order starting at 0.
            Return CType(fecha.Month - 1, SII.SuministroFactEmitidas.TipoPeriodoType)
        End Function
        ''' <summary>
        ''' Recupera el certificado seleccionado por el usuario
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function getCertificado() As X509Certificate2
            Try
                ' Any exception from the selection dialog or the store is turned into Nothing.
                Return JUtiles.GetCertificateList()
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Recupera el certificado introduciendo el indice dentro de la coleccion de certificados
        ''' </summary>
        ''' <param name="Indice">Nº del certificado que se va a utilizar</param>
        ''' <returns>Devuelve el certificado</returns>
        ''' <remarks></remarks>
        Public Shared Function getCertificado(ByVal Indice As Int32) As X509Certificate2
            Try
                ' The personal (My) store of the current user, named as Mono's store folder is.
                Dim Store As X509Store = New X509Store(StoreName.My, StoreLocation.CurrentUser)
                Store.Open(OpenFlags.ReadOnly)
                ' The index is into the unfiltered store, so it does not match positions in the
                ' dialog list built by GetAll. An out-of-range index returns Nothing.
                Return Store.Certificates.Item(Indice)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Recupera el certificado por el nombre del sujeto
        ''' </summary>
        ''' <param name="Nombre">Nombre del certificado</param>
        ''' <returns>Devuelve el certificado</returns>
        ''' <remarks></remarks>
        Public Shared Function getCertificado(ByVal Nombre As String) As X509Certificate2
            Try
                Dim CertStore As X509Store
                CertStore = New X509Store(StoreName.My, StoreLocation.CurrentUser)
                CertStore.Open(OpenFlags.ReadOnly)

                Dim certColl As X509Certificate2Collection
                ' FindBySubjectName matches any certificate whose subject contains the text, and
                ' validOnly False keeps expired or untrusted ones.
                certColl = CertStore.Certificates.Find(X509FindType.FindBySubjectName, Nombre, False)

                If certColl.Count > 0 Then
                    ' With several matches, the first in store order is returned.
                    Return certColl.Item(0)
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Función para recuperar el certificado desde un archivo
        ''' </summary>
        ''' <param name="Fichero">Path del archivo</param>
        ''' <param name="clave"></param>
        ''' <returns>certificado: objeto x509certificate2</returns>
        Public Shared Function getCertificado(ByVal Fichero As String, ByVal clave As String) As X509Certificate2
            Try
                ' clave is the password of the certificate file; a wrong password or a missing
                ' file returns Nothing.
                Return New X509Certificate2(Fichero, clave)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

    End Class
End Namespace
