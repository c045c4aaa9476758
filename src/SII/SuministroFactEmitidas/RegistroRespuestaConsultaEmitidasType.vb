Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' One issued invoice of the answer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Partial Public Class RegistroRespuestaConsultaEmitidasType
        ''' <summary>
        ''' The series-and-number plus issue date that identify the invoice.
        ''' </summary>
        Public Property IDFactura As IDFacturaType
        ''' <summary>
        ''' The invoice body, whose amounts and dates stay text.
        ''' </summary>
        Public Property DatosFacturaEmitida As DatosFacturaEmitidaType
        Public Property DatosPresentacion As DatosPresentacionType
        ''' <summary>
        ''' EstadoRegistro is an enum, so a state other than Correcta, AceptadaConErrores or Anulada
        ''' makes deserialization of the reply fail.
        ''' </summary>
        Public Property EstadoFactura As EstadoFacturaType
    End Class
End Namespace
