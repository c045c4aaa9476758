' XmlEnum maps the sixteen members to the two-digit texts "01" through "16". Because the text
' comes from the attribute string, the leading zero is always written. The integer values run from
' 0 to 15, so CType(9, IdOperacionesTrascendenciaTributariaType) gives Item10, which serializes as
' "10". On reading, XmlSerializer needs an exact text match, so an incoming "7" matches no member
' because only "07" is defined, and deserialization fails.
Namespace SII.SuministroFactEmitidas
  
    ''' <summary>
    ''' XmlType binds the enum to the schema namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Enum IdOperacionesTrascendenciaTributariaType
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("01")> _
        Item01
        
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
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("08")> _
        Item08
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("09")> _
        Item09
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("10")> _
        Item10
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("11")> _
        Item11
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("12")> _
        Item12
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("13")> _
        Item13
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("14")> _
        Item14
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("15")> _
        Item15
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("16")> _
        Item16
    End Enum
End Namespace
