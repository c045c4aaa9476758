Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' The VAT lines of a taxed, non-exempt part.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class NoExentaType
        ''' <summary>
        ''' Same wrapper and item names as the services variant, but holding DetalleIVAEmitidaType,
        ''' so each of the two breakdowns must be read with its own type.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property DesgloseIVA As DetalleIVAEmitidaType()
    End Class
End Namespace
