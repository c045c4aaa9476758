Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' Item holds a TipoSinDesgloseType (DesgloseFactura) or a TipoConDesgloseType
    ''' (DesgloseTipoOperacion), whichever the invoice carries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class TipoDesgloseType
        ''' <summary>
        ''' The element name picks the type: DesgloseFactura yields a TipoSinDesgloseType and
        ''' DesgloseTipoOperacion a TipoConDesgloseType, so test with TypeOf before casting;
        ''' serializing any other type in Item fails.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)), System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
        Public Property Item As Object
    End Class
End Namespace
