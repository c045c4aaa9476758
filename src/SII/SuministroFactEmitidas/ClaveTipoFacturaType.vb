' Lists the twelve invoice-type keys used by XmlSerializer. With no XmlEnum attributes, each
' member's name is the XML text, so R1 is written as "R1". The integer values follow declaration
' order (F1 is 0, LC is 11), so reordering members changes stored integers but not the XML.
Namespace SII.SuministroFactEmitidas
  
    ''' <summary>
    ''' XmlType puts the enum in the schema's namespace, so serialized values are qualified by that
    ''' namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Enum ClaveTipoFacturaType
        
        '''<comentarios/>
        F1
        
        '''<comentarios/>
        F2
        
        '''<comentarios/>
        R1
        
        '''<comentarios/>
        R2
        
        '''<comentarios/>
        R3
        
        '''<comentarios/>
        R4
        
        '''<comentarios/>
        R5
        
        '''<comentarios/>
        F3
        
        '''<comentarios/>
        F4
        
        '''<comentarios/>
        F5
        
        '''<comentarios/>
        F6
        
        '''<comentarios/>
        LC
    End Enum
End Namespace
