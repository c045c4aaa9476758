Namespace SII.SuministroFactRecibidas

    ''' <summary>
    ''' VAT breakdown of a received invoice: reverse-charge lines and ordinary lines.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class DesgloseFacturaRecibidasType
        ''' <summary>
        ''' Reverse-charge lines, each a DetalleIVA element inside the InversionSujetoPasivo
        ''' wrapper; DesgloseIVA uses the same item name, so only the wrapper tells the two kinds
        ''' apart.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property InversionSujetoPasivo As DetalleIVARecibida2Type()
        ''' <summary>
        ''' Ordinary lines, typed DetalleIVARecibidaType, which adds the REAGYP compensation that
        ''' the reverse-charge type lacks.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property DesgloseIVA As DetalleIVARecibidaType()
    End Class
End Namespace
