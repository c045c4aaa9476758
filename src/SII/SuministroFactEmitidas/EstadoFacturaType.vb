Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' State of one returned record and the text of its errors, if any.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Partial Public Class EstadoFacturaType
        Public Property EstadoRegistro As EstadoRegistroSIIType1
        Public Property DescripcionErrorRegistro As String
    End Class
End Namespace
