' Stand-in for the shell's login, a sign-in service that can't be had here: it signs in without
' asking anyone and keeps the new session in the root WorkItem, where the proxy reads it.
Public Class SignInService
    Implements IAuthenticationService

    Private ReadOnly _rootWorkItem As WorkItem

    Public Sub New(ByVal rootWorkItem As WorkItem)
        _rootWorkItem = rootWorkItem
    End Sub

    Public Sub Authenticate() Implements IAuthenticationService.Authenticate
        _rootWorkItem.Items.Add(Guid.NewGuid(), "SessionID")
    End Sub

End Class
