Namespace SII.SuministroFactRecibidas

    ''' <summary>
    ''' Tax period: the year (Ejercicio) and the month or "0A" for the whole year (Periodo).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class RegistroSiiPeriodoLiquidacion
        Public Property Ejercicio As String
        Public Property Periodo As TipoPeriodoType
    End Class
End Namespace
