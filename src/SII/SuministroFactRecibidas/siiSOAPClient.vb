Namespace SII.SuministroFactRecibidas

    ''' <summary>
    ''' Client of siiSOAP. The binding and the endpoint are given by the caller; the client
    ''' certificate is set through ClientCredentials before the call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Partial Public Class siiSOAPClient
        Inherits System.ServiceModel.ClientBase(Of siiSOAP)

        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        Public Function ConsultaLRFacturasRecibidas(ByVal ConsultaLRFacturasRecibidas1 As LRConsultaRecibidasType) As RespuestaConsultaLRFacturasRecibidasType
            Dim inValue As New ConsultaLRFacturasRecibidasRequest()
            inValue.ConsultaLRFacturasRecibidas = ConsultaLRFacturasRecibidas1
            Return MyBase.Channel.ConsultaLRFacturasRecibidas(inValue).RespuestaConsultaLRFacturasRecibidas
        End Function
    End Class
End Namespace
