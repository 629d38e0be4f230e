Namespace Infrastructure.Interface.BusinessEntities
    ''' <summary>
    ''' Client-side alert parameters; the proxy copies these four members into AlertsParameters.
    ''' </summary>
    Public Class cAlertsParameters
        Public Property UserId() As String
        Public Property LAID() As Guid
        Public Property ClinicID() As Guid
        Public Property AlertId() As Integer
    End Class
End Namespace
