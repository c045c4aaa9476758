' XmlEnum maps the six members to "02" through "07", and no member has the text "01". The integer
' values still start at zero, so Item02 is 0 and CType(2, PersonaFisicaJuridicaIDTypeType) gives
' Item04, which serializes as "04".
Namespace SII.SuministroFactEmitidas
  
    ''' <summary>
    ''' XmlType ties the enum to the schema namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Enum PersonaFisicaJuridicaIDTypeType
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("02")> _
        Item02
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("03")> _
        Item03
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("04")> _
        Item04
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("05")> _
        Item05
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("06")> _
        Item06
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("07")> _
        Item07
    End Enum
End Namespace
