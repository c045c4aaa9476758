Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' A Spanish person or company identified by name and NIF.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class PersonaFisicaJuridicaUnicaESType
        Public Property NombreRazon As String
        Public Property NIF As String
    End Class
End Namespace
