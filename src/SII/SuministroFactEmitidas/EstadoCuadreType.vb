' XmlEnum maps the five members to the texts "1" through "5", but their integer values start at
' zero. For example, CType(1, EstadoCuadreType) gives Item2, which is written as "2", not "1".
Namespace SII.SuministroFactEmitidas
  
    ''' <summary>
    ''' XmlType places the enum in the schema namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Enum EstadoCuadreType
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("1")> _
        Item1
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("2")> _
        Item2
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("3")> _
        Item3
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("4")> _
        Item4
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlEnumAttribute("5")> _
        Item5
    End Enum
End Namespace
