Namespace MIVOTRA.api

    ''' <summary>
    ''' ValidarNIFResult is True when the NIF may use the program.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Namespace:="http://tempuri.org/")> _
    Partial Public Class ValidarNIFResponseBody
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)> _
        Public ValidarNIFResult As Boolean
    End Class
End Namespace
