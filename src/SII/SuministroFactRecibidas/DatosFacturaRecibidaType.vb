Namespace SII.SuministroFactRecibidas

    ''' <summary>
    ''' Data of a received invoice. TipoFactura shares the issued ledger's enum, which Form1 names it by.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class DatosFacturaRecibidaType
        ''' <summary>
        ''' Typed with the enum from SuministroFactEmitidas, so both ledgers share one set of
        ''' invoice-type values.
        ''' </summary>
        Public Property TipoFactura As SuministroFactEmitidas.ClaveTipoFacturaType
        Public Property ImporteTotal As String
        Public Property DesgloseFactura As DesgloseFacturaRecibidasType
        ''' <summary>
        ''' Also the issued-ledger type, which maps only the name.
        ''' </summary>
        Public Property Contraparte As SuministroFactEmitidas.PersonaFisicaJuridicaType
        ''' <summary>
        ''' Kept as text as sent, like the amounts ImporteTotal and CuotaDeducible.
        ''' </summary>
        Public Property FechaRegContable As String
        Public Property CuotaDeducible As String
        Public Property RefExterna As String
    End Class
End Namespace
