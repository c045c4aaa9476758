' XmlEnum gives the three members the texts "3", "4" and "5". Their integer values are still 0, 1
' and 2, so Item3 is 0 but is written as "3".
Namespace SII.SuministroFactEmitidas
  
    ''' <summary>
    ''' XmlType ties the enum to the schema namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Enum EstadoCuadreImputacionType
        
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
