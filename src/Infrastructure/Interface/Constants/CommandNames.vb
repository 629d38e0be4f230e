Namespace Infrastructure.Interface.Constants
    ''' <summary>
    ''' Base of the client's command names; it holds none of its own.
    ''' </summary>
    Public Class CommandNames
    End Class
End Namespace
