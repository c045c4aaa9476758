Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' One output VAT line.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class DetalleIVAEmitidaType
        ''' <summary>
        ''' Base of the line, as dot-decimal text to be converted with the invariant culture.
        ''' </summary>
        Public Property BaseImponible As String
        ''' <summary>
        ''' Output VAT on that base, carried as sent; this type maps no rate.
        ''' </summary>
        Public Property CuotaRepercutida As String
    End Class
End Namespace
