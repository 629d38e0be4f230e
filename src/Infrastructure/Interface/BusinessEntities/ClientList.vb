Namespace Infrastructure.Interface.BusinessEntities
    ''' <summary>
    ''' A list of client-side entities, such as the alert parameters the proxy sends.
    ''' </summary>
    Public Class ClientList(Of T)
        Inherits List(Of T)
    End Class
End Namespace
