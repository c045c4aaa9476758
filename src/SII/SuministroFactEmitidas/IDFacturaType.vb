Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' Identifies an invoice by its series and number and its issue date (dd-mm-yyyy).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaType
        Public Property NumSerieFacturaEmisor As String
        Public Property FechaExpedicionFacturaEmisor As String
    End Class
End Namespace
