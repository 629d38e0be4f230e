' Exposes the inherited command name constants under Global.Constants, adding no new ones.
Imports TALMEBEX
Namespace Global.Constants
    Public Class CommandNames
        Inherits TALMEBEX.Infrastructure.Interface.Constants.CommandNames

#Region " Public Constants "

#End Region


    End Class
End Namespace
