Namespace SII.SuministroFactRecibidas

    ''' <summary>
    ''' One received invoice of the answer. Identification and presentation are read as for issued ones.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Partial Public Class RegistroRespuestaConsultaRecibidasType
        Public Property IDFactura As SuministroFactEmitidas.IDFacturaType
        Public Property DatosFacturaRecibida As DatosFacturaRecibidaType
        Public Property DatosPresentacion As SuministroFactEmitidas.DatosPresentacionType
        Public Property EstadoFactura As EstadoFacturaType
    End Class
End Namespace
