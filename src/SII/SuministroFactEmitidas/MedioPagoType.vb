' XmlEnum maps the five members to "01" through "05", keeping the leading zero. The integers begin
' at 0, so CType(2, MedioPagoType) gives Item03, which is written as "03".
Namespace SII.SuministroFactEmitidas
  
    ''' <summary>
    ''' XmlType places the enum in the schema namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Enum MedioPagoType
        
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
    End Enum
End Namespace
