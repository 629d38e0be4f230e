Namespace Infrastructure.Interface.Constants
    ''' <summary>
    ''' Base of the client's UI extension site names; it holds none of its own.
    ''' </summary>
    Public Class UIExtensionSiteNames
    End Class
End Namespace
