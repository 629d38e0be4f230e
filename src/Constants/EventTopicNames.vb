' Exposes the inherited event topic name constants under Global.Constants, adding none.
Imports TALMEBEX
Namespace Global.Constants
    Public Class EventTopicNames
        Inherits TALMEBEX.Infrastructure.Interface.Constants.EventTopicNames

#Region " Public Constants "

#End Region

    End Class
End Namespace
