Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' Data of an issued invoice. Amounts and dates stay text as sent, with a dot as decimal mark.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class DatosFacturaEmitidaType
        Public Property TipoFactura As ClaveTipoFacturaType
        Public Property ImporteTotal As String
        Public Property TipoDesglose As TipoDesgloseType
        Public Property Contraparte As PersonaFisicaJuridicaType
        Public Property FechaOperacion As String
    End Class
End Namespace
