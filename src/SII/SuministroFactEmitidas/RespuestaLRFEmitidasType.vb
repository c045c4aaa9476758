Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' Answer to a submission of issued invoices, as JUtiles.SerializarRespuesta saves it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLRFEmitidasType
    End Class
End Namespace
