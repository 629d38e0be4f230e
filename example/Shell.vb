''' <summary>
''' What the shell does for this module: it makes the root WorkItem, loads the module in it, and
''' here reads the staff once through the proxy that the module registered.
''' </summary>
Public Module Shell

    ''' <summary>
    ''' Makes the root WorkItem with "Connected" and the sign-in, then builds the module and calls
    ''' AddServices and Load, as the shell does for each module it loads.
    ''' </summary>
    Public Function Start(ByVal connected As Boolean) As WorkItem
        Dim rootWorkItem As New WorkItem()
        rootWorkItem.Items.Add(connected, "Connected")
        rootWorkItem.Services.Add(Of IAuthenticationService)(New SignInService(rootWorkItem))
        Dim moduleInitializer As ModuleInitializer = rootWorkItem.Items.AddNew(Of ModuleInitializer)()
        moduleInitializer.AddServices()
        moduleInitializer.Load()
        Return rootWorkItem
    End Function

    ''' <summary>
    ''' Starts online, or offline with the argument "offline", and prints the staff read.
    ''' </summary>
    Public Sub Main(ByVal args As String())
        Dim connected As Boolean = Not args.Contains("offline")
        Dim rootWorkItem As WorkItem = Start(connected)
        Dim staff = rootWorkItem.Services.Get(Of IOperationProxyService)(True).GetStaff()
        Console.WriteLine("Staff read {0}, session {1}", If(connected, "online", "offline"), rootWorkItem.Items.Get("SessionID"))
        Console.WriteLine("Time study staff: {0}, time studies: {1}, credentials: {2}, competencies: {3}", Count(staff.TimeStudyStaffList), Count(staff.TimeStudyList), Count(staff.StaffCredentialList), Count(staff.StaffCompetencyList))
    End Sub

    Private Function Count(ByVal list As Array) As Integer
        Return If(list Is Nothing, 0, list.Length)
    End Function

End Module
