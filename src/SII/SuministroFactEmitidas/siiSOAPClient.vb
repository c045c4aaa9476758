Namespace SII.SuministroFactEmitidas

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

        Public Function ConsultaLRFacturasEmitidas(ByVal ConsultaLRFacturasEmitidas1 As LRConsultaEmitidasType) As RespuestaConsultaLRFacturasEmitidasType
            Dim inValue As New ConsultaLRFacturasEmitidasRequest()
            inValue.ConsultaLRFacturasEmitidas = ConsultaLRFacturasEmitidas1
            Return MyBase.Channel.ConsultaLRFacturasEmitidas(inValue).RespuestaConsultaLRFacturasEmitidas
        End Function
    End Class
End Namespace
