' Exposes the inherited workspace name constants under Global.Constants, adding no new ones.
Imports TALMEBEX
Namespace Global.Constants
    Public Class WorkspaceNames
        Inherits TALMEBEX.Infrastructure.Interface.Constants.WorkspaceNames

#Region " Public Constants "

#End Region

    End Class
End Namespace
