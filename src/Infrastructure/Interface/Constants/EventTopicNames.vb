Namespace Infrastructure.Interface.Constants
    ''' <summary>
    ''' Base of the client's event topic names; it holds none of its own.
    ''' </summary>
    Public Class EventTopicNames
    End Class
End Namespace
