Namespace SII.SuministroFactEmitidas

    ''' <summary>
    ''' The months come first in calendar order, so Item01 is 0 and Item12 is 11; Item0A, the whole
    ''' year, comes last. XmlEnum gives the text sent, such as "03".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Enum TipoPeriodoType

        ''' <summary>
        ''' XmlEnum sets the text on the wire, so Item01 is written as "01" and the member name
        ''' never appears in XML.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("01")> _
        Item01

        <System.Xml.Serialization.XmlEnumAttribute("02")> _
        Item02

        <System.Xml.Serialization.XmlEnumAttribute("03")> _
        Item03

        <System.Xml.Serialization.XmlEnumAttribute("04")> _
        Item04

        <System.Xml.Serialization.XmlEnumAttribute("05")> _
        Item05

        <System.Xml.Serialization.XmlEnumAttribute("06")> _
        Item06

        <System.Xml.Serialization.XmlEnumAttribute("07")> _
        Item07

        <System.Xml.Serialization.XmlEnumAttribute("08")> _
        Item08

        <System.Xml.Serialization.XmlEnumAttribute("09")> _
        Item09

        <System.Xml.Serialization.XmlEnumAttribute("10")> _
        Item10

        <System.Xml.Serialization.XmlEnumAttribute("11")> _
        Item11

        ''' <summary>
        ''' The last month, value 11; reordering these members would shift every period computed
        ''' from a month number.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("12")> _
        Item12

        ''' <summary>
        ''' Written "0A" and holding value 12, so CType(m - 1, TipoPeriodoType) works for months
        ''' only; for March, CType(2, TipoPeriodoType) gives Item03, which is sent as "03".
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("0A")> _
        Item0A
    End Enum
End Namespace
