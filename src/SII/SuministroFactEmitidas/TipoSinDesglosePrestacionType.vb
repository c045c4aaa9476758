Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' VAT breakdown of the services of an invoice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class TipoSinDesglosePrestacionType
        ''' <summary>
        ''' Only the taxed part is mapped, so Sujeta stays Nothing when the services have none;
        ''' check it before walking Exenta or NoExenta.
        ''' </summary>
        Public Property Sujeta As SujetaPrestacionType
    End Class
End Namespace
