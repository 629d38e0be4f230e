' Exposes the inherited UI extension site name constants under Global.Constants, adding none.
Imports TALMEBEX
Namespace Global.Constants
    Public Class UIExtensionSiteNames
        Inherits TALMEBEX.Infrastructure.Interface.Constants.UIExtensionSiteNames

#Region " Public Constants "

#End Region

    End Class
End Namespace
