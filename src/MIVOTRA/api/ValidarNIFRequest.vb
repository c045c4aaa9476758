Namespace MIVOTRA.api

    ''' <summary>
    ''' Request of ValidarNIF: its body is the ValidarNIF element.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class ValidarNIFRequest
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ValidarNIF", Namespace:="http://tempuri.org/", Order:=0)> _
        Public Body As ConsultaSII.MIVOTRA.api.ValidarNIFRequestBody
    End Class
End Namespace
