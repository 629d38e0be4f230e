Namespace Infrastructure.Interface.Constants
    ''' <summary>
    ''' Base of the client's workspace names; it holds none of its own.
    ''' </summary>
    Public Class WorkspaceNames
    End Class
End Namespace
