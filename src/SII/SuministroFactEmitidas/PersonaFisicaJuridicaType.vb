Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' The counterpart of an invoice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class PersonaFisicaJuridicaType
        ''' <summary>
        ''' Only the name is mapped; XmlSerializer skips unknown elements, so any other counterpart
        ''' data in the reply is dropped on reading.
        ''' </summary>
        Public Property NombreRazon As String
    End Class
End Namespace
