Namespace SII.SuministroOpIntracomunitarias

    ''' <summary>
    ''' Query of the intra-community operations ledger.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaDetOperIntracomunitariasType
    End Class
End Namespace
