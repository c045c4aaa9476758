Namespace SII.SuministroFactRecibidas

    ''' <summary>
    ''' Body of the ConsultaLRFacturasRecibidas query: the header with the titular and the filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaRecibidasType
        ''' <summary>
        ''' The type is in the ConsultaLR namespace, but its header belongs to
        ''' SuministroInformacion, so XmlElement overrides it; without this, Cabecera would be
        ''' written in the wrong namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
        Public Property Cabecera As CabeceraConsultaSii
        ''' <summary>
        ''' The filter keeps the ConsultaLR namespace of its parent and carries only the tax period.
        ''' </summary>
        Public Property FiltroConsulta As LRFiltroRecibidasType
    End Class
End Namespace
