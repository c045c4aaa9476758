Namespace MIVOTRA.api

    ''' <summary>
    ''' Client of the JServicesSoap contract. The binding and the endpoint are given by the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Partial Public Class JServicesSoapClient
        Inherits System.ServiceModel.ClientBase(Of ConsultaSII.MIVOTRA.api.JServicesSoap)
        Implements ConsultaSII.MIVOTRA.api.JServicesSoap

        ''' <summary>
        ''' Takes the binding and endpoint from the caller, so no configuration file entry is read;
        ''' ClientBase builds the channel from these when Channel is first used.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' PublicIP forwards the request unchanged to the channel and returns the reply message as
        ''' it comes, with nothing checked here.
        ''' </summary>
        Function MIVOTRA_api_JServicesSoap_PublicIP(ByVal request As ConsultaSII.MIVOTRA.api.PublicIPRequest) As ConsultaSII.MIVOTRA.api.PublicIPResponse Implements ConsultaSII.MIVOTRA.api.JServicesSoap.PublicIP
            Return MyBase.Channel.PublicIP(request)
        End Function

        ''' <summary>
        ''' ValidarNIF forwards the same way; the caller reads the verdict from
        ''' Body.ValidarNIFResult of the returned response.
        ''' </summary>
        Function MIVOTRA_api_JServicesSoap_ValidarNIF(ByVal request As ConsultaSII.MIVOTRA.api.ValidarNIFRequest) As ConsultaSII.MIVOTRA.api.ValidarNIFResponse Implements ConsultaSII.MIVOTRA.api.JServicesSoap.ValidarNIF
            Return MyBase.Channel.ValidarNIF(request)
        End Function
    End Class
End Namespace
