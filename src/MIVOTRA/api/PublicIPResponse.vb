Namespace MIVOTRA.api

    ''' <summary>
    ''' Response of PublicIP.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
    Partial Public Class PublicIPResponse
    End Class
End Namespace
