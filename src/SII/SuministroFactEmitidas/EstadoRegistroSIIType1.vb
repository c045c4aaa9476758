Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' State of a record at the AEAT. Member names are the XML text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Public Enum EstadoRegistroSIIType1

        Correcta

        AceptadaConErrores

        Anulada
    End Enum
End Namespace
