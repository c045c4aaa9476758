Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' WCF contract of the issued invoice ledger service: SOAP 1.1, document/literal, bare body,
    ''' serialized with XmlSerializer. The body members also carry their namespace in XmlElement,
    ''' where Mono's formatter reads it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ServiceModel.ServiceContractAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroFactEmitidas.wsdl", ConfigurationName:="SII.SuministroFactEmitidas.siiSOAP")> _
    Public Interface siiSOAP

        ''' <summary>
        ''' With an empty Action, an empty SOAPAction is sent, and ReplyAction "*" accepts a reply
        ''' with any action; XmlSerializerFormat makes the XmlSerializer attributes on the body
        ''' types shape the XML, not DataContract rules.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"), _
         System.ServiceModel.XmlSerializerFormatAttribute()> _
        Function ConsultaLRFacturasEmitidas(ByVal request As ConsultaLRFacturasEmitidasRequest) As ConsultaLRFacturasEmitidasResponse
    End Interface

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class ConsultaLRFacturasEmitidasRequest
        ''' <summary>
        ''' The body is unwrapped, so this single ConsultaLRFacturasEmitidas element in the
        ''' ConsultaLR namespace is the whole SOAP body; the namespace is stated in both attributes
        ''' so each formatter writes the same element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd", Order:=0), _
         System.Xml.Serialization.XmlElementAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
        Public ConsultaLRFacturasEmitidas As LRConsultaEmitidasType
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class ConsultaLRFacturasEmitidasResponse
        ''' <summary>
        ''' The reply is read as one RespuestaConsultaLRFacturasEmitidas element in the
        ''' RespuestaConsultaLR namespace, and siiSOAPClient hands this field back as the result of
        ''' the call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd", Order:=0), _
         System.Xml.Serialization.XmlElementAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
        Public RespuestaConsultaLRFacturasEmitidas As RespuestaConsultaLRFacturasEmitidasType
    End Class
End Namespace
