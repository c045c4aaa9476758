Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' Breakdown by kind of operation: services and deliveries, either or both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class TipoConDesgloseType
        Public Property PrestacionServicios As TipoSinDesglosePrestacionType
        Public Property Entrega As TipoSinDesgloseType
    End Class
End Namespace
