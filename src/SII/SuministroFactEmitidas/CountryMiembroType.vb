' Lists 27 two-letter country codes for XmlSerializer. With no XmlEnum attributes, each member's
' name is written as the text, so GB is serialized as "GB". The underlying integers follow
' declaration order rather than the alphabet: DE is 0, AT is 1 and SE is 26. Reordering the
' members therefore changes any integer values kept elsewhere but leaves the XML unchanged.
Namespace SII.SuministroFactEmitidas
  
    ''' <summary>
    ''' XmlType binds this enum to the schema namespace used for serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Enum CountryMiembroType
        
        '''<comentarios/>
        DE
        
        '''<comentarios/>
        AT
        
        '''<comentarios/>
        BE
        
        '''<comentarios/>
        BG
        
        '''<comentarios/>
        CZ
        
        '''<comentarios/>
        CY
        
        '''<comentarios/>
        HR
        
        '''<comentarios/>
        DK
        
        '''<comentarios/>
        SK
        
        '''<comentarios/>
        SI
        
        '''<comentarios/>
        EE
        
        '''<comentarios/>
        FI
        
        '''<comentarios/>
        FR
        
        '''<comentarios/>
        GR
        
        '''<comentarios/>
        HU
        
        '''<comentarios/>
        IE
        
        '''<comentarios/>
        IT
        
        '''<comentarios/>
        LV
        
        '''<comentarios/>
        LT
        
        '''<comentarios/>
        LU
        
        '''<comentarios/>
        MT
        
        '''<comentarios/>
        NL
        
        '''<comentarios/>
        PL
        
        '''<comentarios/>
        PT
        
        '''<comentarios/>
        GB
        
        '''<comentarios/>
        RO
        
        '''<comentarios/>
        SE
    End Enum
End Namespace
