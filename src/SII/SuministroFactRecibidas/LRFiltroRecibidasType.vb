Namespace SII.SuministroFactRecibidas

    ''' <summary>
    ''' Query filter: the tax period whose records are returned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroRecibidasType
        Public Property PeriodoLiquidacion As RegistroSiiPeriodoLiquidacion
    End Class
End Namespace
