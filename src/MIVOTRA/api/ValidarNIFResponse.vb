Namespace MIVOTRA.api

    ''' <summary>
    ''' Response of ValidarNIF: its body is the ValidarNIFResponse element.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class ValidarNIFResponse
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ValidarNIFResponse", Namespace:="http://tempuri.org/", Order:=0)> _
        Public Body As ConsultaSII.MIVOTRA.api.ValidarNIFResponseBody
    End Class
End Namespace
