Namespace SII.SuministroFactRecibidas

    ''' <summary>
    ''' WCF contract of the received invoice ledger service: SOAP 1.1, document/literal, bare body,
    ''' serialized with XmlSerializer. The body members also carry their namespace in XmlElement,
    ''' where Mono's formatter reads it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ServiceModel.ServiceContractAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroFactRecibidas.wsdl", ConfigurationName:="SII.SuministroFactRecibidas.siiSOAP")> _
    Public Interface siiSOAP

        ''' <summary>
        ''' Action "" sends an empty SOAPAction header. ReplyAction "*" accepts a reply whatever its
        ''' action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="", ReplyAction:="*"), _
         System.ServiceModel.XmlSerializerFormatAttribute()> _
        Function ConsultaLRFacturasRecibidas(ByVal request As ConsultaLRFacturasRecibidasRequest) As ConsultaLRFacturasRecibidasResponse
    End Interface

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class ConsultaLRFacturasRecibidasRequest
        ''' <summary>
        ''' With the body unwrapped, this member's element is the body's direct child, named after
        ''' the field, ConsultaLRFacturasRecibidas. Both attributes repeat the same namespace, and
        ''' they must be changed together, or the element's namespace would depend on which
        ''' attribute the runtime reads.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd", Order:=0), _
         System.Xml.Serialization.XmlElementAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
        Public ConsultaLRFacturasRecibidas As LRConsultaRecibidasType
    End Class

    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class ConsultaLRFacturasRecibidasResponse
        ''' <summary>
        ''' The reply's body element must have exactly this name and namespace to fill the field.
        ''' The aeat stub builds it as "RespuestaConsultaLRFacturas" plus "Recibidas" under
        ''' RespuestaConsultaLR.xsd.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd", Order:=0), _
         System.Xml.Serialization.XmlElementAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
        Public RespuestaConsultaLRFacturasRecibidas As RespuestaConsultaLRFacturasRecibidasType
    End Class
End Namespace
