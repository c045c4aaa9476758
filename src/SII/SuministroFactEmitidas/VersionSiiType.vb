Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' Item11 is written as "1.1", the only version the query accepts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Enum VersionSiiType

        <System.Xml.Serialization.XmlEnumAttribute("1.1")> _
        Item11
    End Enum
End Namespace
