Namespace ELMEVEX.WovenServ

    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    End Class

End Namespace
