Namespace MIVOTRA.api

    ''' <summary>
    ''' CLI is the NIF to validate.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")> _
    Partial Public Class ValidarNIFRequestBody
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=False, Order:=0)> _
        Public CLI As String
    End Class
End Namespace
