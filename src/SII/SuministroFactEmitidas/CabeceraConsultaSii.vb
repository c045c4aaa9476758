Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' Query header: the SII version and the titular whose ledger is asked for.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class CabeceraConsultaSii
        Public Property IDVersionSii As VersionSiiType
        Public Property Titular As PersonaFisicaJuridicaUnicaESType
    End Class
End Namespace
