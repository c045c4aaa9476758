' Declares the service contract that a client proxy uses to call two SOAP operations, each of
' which sends a request message object and gets a response message object back.
Namespace MIVOTRA.api

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="MIVOTRA.api.JServicesSoap")> _
    Public Interface JServicesSoap

        ''' <summary>
        ''' The Action value is sent as the SOAP action of the call, and a ReplyAction of "*"
        ''' accepts a reply carrying any action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/PublicIP", ReplyAction:="*")> _
        Function PublicIP(ByVal request As ConsultaSII.MIVOTRA.api.PublicIPRequest) As ConsultaSII.MIVOTRA.api.PublicIPResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ValidarNIF", ReplyAction:="*")> _
        Function ValidarNIF(ByVal request As ConsultaSII.MIVOTRA.api.ValidarNIFRequest) As ConsultaSII.MIVOTRA.api.ValidarNIFResponse
    End Interface

End Namespace
