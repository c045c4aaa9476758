Namespace MIVOTRA.api

    ''' <summary>
    ''' Request of PublicIP, which carries nothing.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class PublicIPRequest
    End Class
End Namespace
