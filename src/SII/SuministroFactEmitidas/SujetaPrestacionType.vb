Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' The taxed part of the services: exempt lines and VAT lines.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class SujetaPrestacionType
        ''' <summary>
        ''' The exempt lines, each a DetalleExenta element inside the Exenta wrapper; with no exempt
        ''' lines the array is Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
        Public Property Exenta As DetalleExentaType()
        ''' <summary>
        ''' The taxed, non-exempt VAT lines of the services; Nothing when there are none.
        ''' </summary>
        Public Property NoExenta As NoExentaPrestacionType
    End Class
End Namespace
