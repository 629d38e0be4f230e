Imports System.Collections.Generic
Imports Microsoft.Practices.CompositeUI
Imports Microsoft.Practices.CompositeUI.Services

Imports Microsoft.Practices.ObjectBuilder
Imports TALMEBEX.Services.Operations
Imports TALMEBEX.Services.Operations.BusinessObjects
Imports System.Timers
Imports System.ServiceModel
Imports System.Windows.Forms
Namespace OperationProxyService.Services
''' <summary>
''' Keeps no service client between calls. Only the workitem, the connection flag, the endpoint name
''' and the retry counter persist from one call to the next, so concurrent callers of one instance
''' share that counter.
''' </summary>
Public Class OperationProxyService
    Implements IOperationProxyService

#Region " Properties "

    ''' <summary>
    ''' Injected CAB WorkItem, Nothing until the setter runs. The save methods and the
    ''' ReThrowException overloads test it for Nothing to tell a UI-driven request from a background
    ''' one. The Get methods and SetSessionForSynch dereference its Items directly, so they need it
    ''' set.
    ''' </summary>
    Private _workitem As WorkItem
    ''' <summary>
    ''' Starts True and mirrors the workitem's "Connected" item once the setter has run. The five
    ''' offline-aware saves read it to mark an entity as disconnected and stamp it with the
    ''' application version before sending.
    ''' </summary>
    Private _isconnected As Boolean = True
    ''' <summary>
    ''' Endpoint configuration name passed to the constructor of every OperationServiceClient.
    ''' Clients built before the workitem is injected use this default name, and the setter may
    ''' switch it to the local endpoint.
    ''' </summary>
    Private _endpoint As String = "OperationServiceEndPoint"
    ''' <summary>
    ''' Counts consecutive timeouts, and background communication failures in the saves. It is
    ''' shared by every method and is reset to 0 only when an increment takes it past 10. A
    ''' successful call leaves it unchanged, so a later timeout in any method continues from the
    ''' same count.
    ''' </summary>
    Private _timesTried As Integer

    ''' <summary>
    ''' Sets the workitem.
    ''' </summary>
    ''' <value>The workitem.</value>
    <ServiceDependency()> _
    Public WriteOnly Property Workitem() As WorkItem
        Set(ByVal value As WorkItem)

            ' The workitem is stored first because the next line reads the connection flag from
            ' it, and all later calls take their session id and services from this same object.
            _workitem = value
            ' DirectCast needs the stored item to be a boxed Boolean; an item of any other type
            ' raises InvalidCastException during injection.
            _isconnected = DirectCast(_workitem.Items.Get("Connected"), Boolean)
            ' True keeps the remote endpoint, and False sends every client built afterwards to the
            ' local endpoint configuration. A client already created keeps the name it was built
            ' with.
            If _isconnected Then
                _endpoint = "OperationServiceEndPoint"
            Else
                _endpoint = "OperationServiceLocalEndPoint"
            End If
        End Set
    End Property

#End Region

#Region "Private Methods "

    ''' <summary>
    ''' certain exceptions are rethrown directly to a UI component and will be handled there
    ''' </summary>
    ''' <param name="ex">Exception object</param>
    ''' <remarks>
    ''' certain exceptions are rethrown directly to a UI component and will be handled there;
    ''' </remarks>
    ''' <returns>MsgBoxResult value, if result is retry the operation would be retried; otherwise, the function 
    ''' only returns when an unhandled exception has occurred;
    ''' </returns>
    Private Function ReThrowException(ex As Exception, showMessageBox As Boolean) As MsgBoxResult
        ' Starts at the zero value, which matches no named MsgBoxResult member. Each branch below
        ' that does not throw overwrites it.
        Dim action As New MsgBoxResult
        ' The callers pass this overload only exceptions caught as TimeoutException. Any other
        ' type would be rethrown below as a plain Exception.
        If TypeOf (ex) Is System.TimeoutException Then
            If _workitem IsNot Nothing Then
                ' The callers set showMessageBox only when _timesTried equals 10, so a UI-driven
                ' request retries without asking while the counter is below 10. The box appears on
                ' the timeout that finds the counter at 10.
                If showMessageBox Then
                    ' The DialogResult is cast to MsgBoxResult by its numeric value. Retry and
                    ' Cancel have the same values in both enums, so the caller's comparison with
                    ' MsgBoxResult.Retry sees the user's choice, and Cancel leads the caller to
                    ' close the application.
                    action = CType(MessageBox.Show(String.Format("The request has been timed out, " & ControlChars.CrLf & "press Retry to initiate the request again or Cancel to close the application" & ControlChars.CrLf & ControlChars.CrLf & "Reason: " & ControlChars.CrLf & "{0}", ex.Message), _
                        "Request Timeout", MessageBoxButtons.RetryCancel, MessageBoxIcon.Question),  _
                        MsgBoxResult)
                Else
                    ' Below the threshold the answer is Retry with no dialog, so the user sees
                    ' nothing during the first ten timeouts of a round that starts from 0.
                    action = MsgBoxResult.Retry
                End If
            Else
                'if the request is not initated from a UI component, the operation should be retried instead;
                action = MsgBoxResult.Retry
            End If
        Else
            ' A new plain Exception is built from the message and the original's InnerException,
            ' so the original exception object and its type are not passed on to whoever catches
            ' it.
            Throw New Exception(ex.Message, ex.InnerException)
        End If
        Return action
    End Function

    ''' <summary>
    ''' certain exceptions are rethrown directly to a UI component and will be handled there
    ''' </summary>
    ''' <param name="ex">Exception object</param>
    ''' <returns>MsgBoxResult value, if result is retry the operation would be retried; otherwise, the function 
    ''' only returns when an unhandled exception has occurred;
    ''' </returns>
    Private Function ReThrowException(ex As Exception) As MsgBoxResult
        ' Starts at the zero value and is replaced by the user's dialog answer, or by Retry when
        ' there is no workitem.
        Dim action As New MsgBoxResult

        ' CommunicationException and its subclasses get the connectivity dialog. The callers reach
        ' this overload from their general catch, after timeouts and faults have been taken by the
        ' earlier catches.
        If TypeOf (ex) Is CommunicationException Then
            If _workitem IsNot Nothing Then
                ' The reason text comes from GetCommunicationExceptionReason, which maps the
                ' listed WCF subtypes to fixed sentences and falls back to the exception's own
                ' message.
                Dim msg As String = GetCommunicationExceptionReason(CType(ex, CommunicationException))
                ' Retry makes the caller repeat the request as a nested call, and Cancel makes it
                ' call CloseApplication. The dialog is modal, so the calling thread waits here
                ' until the user answers.
                action = CType(MessageBox.Show(String.Format("The workstation or application cannot communicate with the server." & ControlChars.CrLf & _
                        "When the connectivity problem has been resolved, press Retry;" & ControlChars.CrLf & _
                        "otherwise, press Cancel to close the application." & ControlChars.CrLf & ControlChars.CrLf & _
                        "Reason: {0}", msg), "Connectivity Problem", MessageBoxButtons.RetryCancel, MessageBoxIcon.Question),  _
                        MsgBoxResult)
            Else
                'if the request is not initated from a UI component, the operation should be retried instead;
                action = MsgBoxResult.Retry
            End If
        Else
            ' Anything else, such as a NullReferenceException raised while the request is being
            ' prepared, becomes a plain Exception. Because it is thrown inside the caller's catch
            ' block, it leaves the calling proxy method at once.
            Throw New Exception(ex.Message, ex.InnerException)
        End If
        Return action
    End Function

    ''' <summary>
    ''' Rethrows the fault as a general exception.
    ''' </summary>
    ''' <param name="ex">FaultException object</param>
    Private Function ReThrowException(ex As FaultException) As Object
        ' Declared as a Function but always throws, so it never returns a value and callers use it
        ' as a statement. Only the fault's message and its inner exception are carried over.
        Throw New Exception(ex.Message, ex.InnerException)
    End Function

    ''' <summary>
    ''' Rethrows the fault with the details of the service exception.
    ''' </summary>
    ''' <param name="ex">FaultException object with TALMEBEXServiceException type detail</param>
    Private Sub ReThrowException(ex As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException))
        ' With no Detail, the fault is reduced to its message and inner exception, like an untyped
        ' fault.
        If ex.Detail IsNot Nothing Then
            ' The fault message comes first, then the detail message, then each entry of
            ' Detail.Exceptions, when the service sent any, on its own line, all joined with CrLf.
            Dim Message As String = ex.Message & ControlChars.CrLf & ex.Detail.Message
            ' A null Exceptions collection is skipped, which leaves only the fault message and the
            ' detail message in the text.
            If ex.Detail.Exceptions IsNot Nothing Then
                For Each exceptionMessage In ex.Detail.Exceptions
                    Message &= ControlChars.CrLf & exceptionMessage
                Next
            End If
            ' The combined text is cut to its first 2000 characters. For example, a 30-character
            ' fault message, the two CrLf characters and a 2500-character detail message make 2532
            ' characters, of which the first 2000 are kept.
            If Message.Length > 2000 Then Message = Message.Substring(0, 2000)
            Dim newException As New Exception(Message, ex.InnerException)
            If newException.Data IsNot Nothing Then
                ' The service's ErrorId is copied into Data under "ErrorID" only when it is
                ' non-zero, so callers can read the code without parsing the message. A zero
                ' ErrorId leaves the new exception's Data without that key.
                If ex.Detail.ErrorId <> 0 Then
                    If newException.Data.Contains("ErrorID") Then
                        newException.Data("ErrorID") = ex.Detail.ErrorId
                    Else
                        newException.Data.Add("ErrorID", ex.Detail.ErrorId)
                    End If
                End If
            End If
            ' Thrown from inside the caller's catch block, so it leaves the calling proxy method
            ' directly instead of being caught by that method's later catches.
            Throw newException
        Else
            Throw New Exception(ex.Message, ex.InnerException)
        End If
    End Sub

    ''' <summary>
    ''' This helper method finds the reason for a CommunicationException
    ''' </summary>
    ''' <param name="ex">CommunicationException object</param>
    ''' <returns>The reason is returned as a string</returns>
    Private Function GetCommunicationExceptionReason(ex As CommunicationException) As String

        Dim reason As String = String.Empty

        ' Select Case True tests each TypeOf clause in order and takes the first one that holds.
        ' For an exception that matches more than one test, the earlier case decides the text.
        Select Case True
            Case TypeOf (ex) Is ActionNotSupportedException
                reason = "The action related to the operation invoked does not match any action of operations in the server."
            Case TypeOf (ex) Is AddressAccessDeniedException
                reason = "Access to the address is denied."
            Case TypeOf (ex) Is AddressAlreadyInUseException
                reason = "Address is unavailable because it is already in use."
            Case TypeOf (ex) Is ChannelTerminatedException
                reason = "Channel is terminated due to server closing the associated connection."
            Case TypeOf (ex) Is CommunicationObjectAbortedException
                reason = "The call to a communication object has aborted."
            Case TypeOf (ex) Is CommunicationObjectFaultedException
                reason = "The call to a communication object has faulted."
            Case TypeOf (ex) Is System.ServiceModel.Dispatcher.MessageFilterException
                reason = "The quota of nodes inspected by a filter is exceeded."
            Case TypeOf (ex) Is EndpointNotFoundException
                reason = "Remote endpoint could not be found or reached."
            Case TypeOf (ex) Is FaultException
                reason = "SOAP Fault."
            Case TypeOf (ex) Is PoisonMessageException
                reason = "The Message is deemed poison."
            Case TypeOf (ex) Is ProtocolException
                reason = "Communication with the remote party is impossible due to mismatched data transfer protocols."
            Case TypeOf (ex) Is System.ServiceModel.Security.MessageSecurityException
                reason = "Error with the security applied on a message."
            Case TypeOf (ex) Is System.ServiceModel.Security.SecurityAccessDeniedException
                reason = "Security authorization request failed."
            Case TypeOf (ex) Is System.ServiceModel.Security.SecurityNegotiationException
                reason = "Error in negotiating the security context for a message."
            Case TypeOf (ex) Is ServerTooBusyException
                reason = "Server is too busy to accept a message."
            Case TypeOf (ex) Is ServiceActivationException
                reason = "Service failed to activate."
            ' Any other CommunicationException type, including the base type itself, falls back to
            ' its own Message.
            Case Else
                reason = ex.Message
        End Select

        Return reason

    End Function

    ''' <summary>
    ''' Ends the process at once through Environment.Exit with exit code 0. Finally blocks still
    ''' pending on the calling stack, such as the proxy methods' client Abort, do not run, and
    ''' nothing is returned to the caller.
    ''' </summary>
    Private Sub CloseApplication()
        Environment.Exit(0)
    End Sub


#End Region

#Region "IOperationProxyService Implementation"

#Region "Checkout"

    ''' <summary>
    ''' Converts the caller's client-side alert parameters into the service's AlertsParameters
    ''' contracts, in list order, and asks the service for alerts under the current session id.
    ''' Every retry path calls GetAlerts again with the original list, so the conversion is redone
    ''' on each attempt. A null list fails in the loop and reaches the general catch, which rethrows
    ''' it as a plain Exception.
    ''' </summary>
    Public Function GetAlerts(ByVal alertsParameters As Infrastructure.Interface.BusinessEntities.ClientList(Of BusinessEntities.cAlertsParameters)) As AlertsDatasetEntity Implements IOperationProxyService.GetAlerts
        Dim returnData As New AlertsDatasetEntity()
        ' Each attempt builds its own client on the endpoint picked by the workitem setter. A
        ' retry builds another client in its nested call, and this one is aborted in Finally once
        ' that nested call returns or throws.
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim alertsParam As New List(Of AlertsParameters)()
            ' Only UserId, LAID, ClinicID and AlertId are copied from each item. An empty list
            ' sends an empty array.
            For Each item As BusinessEntities.cAlertsParameters In alertsParameters
                Dim parameter = New AlertsParameters
                parameter.UserId = item.UserId
                parameter.LAID = item.LAID
                parameter.ClinicID = item.ClinicID
                parameter.AlertId = item.AlertId
                alertsParam.Add(parameter)
            Next
            Dim sessionId As Guid
            ' _workitem.Items is read here without a null check, so the workitem must be injected
            ' before this method runs. Otherwise the NullReferenceException reaches the general
            ' catch and is rethrown as a plain Exception.
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            returnData = serviceClient.GetAlerts(sessionId, alertsParam.ToArray)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                ' The timed-out client is aborted before the pause and the nested retry, so it
                ' does not stay open across them.
                serviceClient.Abort()
            End If
            ' Worked example: with _timesTried at 0, a first timeout shows nothing, raises the
            ' counter to 1, waits two seconds and calls again. Later timeouts keep counting up
            ' silently, and the one that finds the counter at 10 shows the Retry/Cancel box when a
            ' workitem is present.
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    ' Passing 10 resets the counter. With a workitem, the user's Retry starts a
                    ' new round of ten silent retries. Without one, counting from 0, the eleventh
                    ' consecutive timeout is rethrown here.
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            ' Throw with no operand rethrows the caught TimeoutException with its
                            ' original stack, so a background caller sees the real timeout rather
                            ' than a wrapped one.
                            Throw
                        End If
                    End If
                    ' Across one round that starts from 0, there are ten such pauses, 20 seconds
                    ' of sleeping, on top of each attempt's own timeout before the eleventh
                    ' failure is rethrown or the box appears.
                    System.Threading.Thread.Sleep(2000)
                    ' The nested call's result becomes this call's result. If the nested call
                    ' throws, the exception leaves this catch block and passes through this
                    ' frame's Finally to the caller.
                    returnData = GetAlerts(alertsParameters)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        ' The user's Cancel ends the whole application instead of returning to the
                        ' caller.
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            ' An expired session is recognised only by this exact fault message, compared
            ' case-insensitively under the current culture. A fault with any other wording takes
            ' the typed rethrow below.
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                ' The value True is stored in the root workitem's Items under the id
                ' "SetForLoginAgain" before Authenticate is called. No code in this class removes
                ' that entry.
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                ' The True argument makes a missing authentication service an error instead of
                ' returning Nothing. After Authenticate returns, the nested call reads the session
                ' id from the workitem again.
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' This repeat is not counted. If the service keeps reporting the session as
                ' missing, login and call alternate until one of them succeeds or throws.
                returnData = GetAlerts(alertsParameters)
            Else
                ' Any other service fault goes to the typed overload, which throws a plain
                ' Exception with the detail messages and ErrorID, so this method returns nothing
                ' on this path.
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ' For an untyped SOAP fault, only the message and the inner exception survive the
            ' rethrow.
            ReThrowException(fe)
        Catch ex As Exception
            ' Timeouts and faults were taken by the earlier catches, so this catch sees
            ' communication failures and local errors. Only a communication failure can produce
            ' Retry; anything else is thrown from inside ReThrowException.
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    ' A connectivity Retry repeats the call with no pause and does not touch
                    ' _timesTried, so it goes on for as long as the user keeps choosing Retry.
                    returnData = GetAlerts(alertsParameters)
                Else
                    CloseApplication()
                End If
            End If
        Finally
            ' Each attempt releases its own client however it ended. Abort, unlike Close, does
            ' not throw on a faulted channel, and does nothing to one already aborted or closed.
            serviceClient.Abort()
        End Try
        Return returnData
    End Function


    ''' <summary>
    ''' Fetches the dual-participation dataset for the given match date, local agency and clinic.
    ''' The four arguments go to the service unchanged after the session id, and every retry path
    ''' passes the same four values again.
    ''' </summary>
    Public Function GetDualParticipation(ByVal matchDate As Date, ByVal LocalAgency As Guid, ByVal Clinic As Guid, ByVal ResolvedIn As Boolean) As BusinessObjects.DualParticipationDatasetEntity Implements IOperationProxyService.GetDualParticipation
        Dim returnData As New BusinessObjects.DualParticipationDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            ' The session id is looked up again on every attempt, so a retry after a re-login
            ' sends the new id without the caller doing anything.
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            returnData = serviceClient.GetDualParticipation(sessionId, matchDate, LocalAgency, Clinic, ResolvedIn)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            ' The counter may already be partway up from timeouts in other methods. If earlier
            ' calls left it at 4, the box appears on this method's seventh consecutive timeout,
            ' not its eleventh.
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    ' The retry keeps the caller's arguments. Its result, or its exception, passes
                    ' back up through this frame.
                    returnData = GetDualParticipation(matchDate, LocalAgency, Clinic, ResolvedIn)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' After the re-login, the repeat goes through this method's full catch chain
                ' again, including the shared timeout counter.
                returnData = GetDualParticipation(matchDate, LocalAgency, Clinic, ResolvedIn)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    returnData = GetDualParticipation(matchDate, LocalAgency, Clinic, ResolvedIn)
                Else
                    CloseApplication()
                End If
            End If
        Finally
            ' Runs after a nested retry has finished too, so this frame's client is aborted only
            ' once the whole chain of retries below it has returned or thrown.
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' Looks up one EBT transaction by the decimal number given. The number is sent as is, after
    ''' the session id, and is reused unchanged by each retry.
    ''' </summary>
    Public Function GetEBTTransaction(ByVal number As Decimal) As BusinessObjects.EBTTransactionDatasetEntity Implements IOperationProxyService.GetEBTTransaction
        Dim returnData As New BusinessObjects.EBTTransactionDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            returnData = serviceClient.GetEBTTransaction(sessionId, number)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            ' The test uses the counter's value before this timeout is counted. The increment
            ' below happens only after the dialog or the background path has chosen Retry.
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            ' Without a workitem, a run of timeouts ends here with the original
                            ' TimeoutException, and the nested frames above pass it up to the
                            ' first caller.
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    returnData = GetEBTTransaction(number)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' The number is the only input, so the repeat after login sends exactly the same
                ' request under the new session.
                returnData = GetEBTTransaction(number)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            ' A local error such as a NullReferenceException is not a CommunicationException, so
            ' ReThrowException throws it as a plain Exception from inside this catch.
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    returnData = GetEBTTransaction(number)
                Else
                    CloseApplication()
                End If
            End If
        Finally
            ' Aborting here also covers the fault paths, whose rethrow leaves through this
            ' Finally.
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' Reads the local card-day dataset with only the session id. The overload below does the same
    ''' for a given DateTimeOffset through the service's GetEBTLocalCardDayByDate operation.
    ''' </summary>
    Public Function GetEBTLocalCardDay() As BusinessObjects.EBTLocalCardDayDataSetEntity Implements IOperationProxyService.GetEBTLocalCardDay
        Dim returnData As New BusinessObjects.EBTLocalCardDayDataSetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            ' The call's result replaces the new, empty entity created above.
            returnData = serviceClient.GetEBTLocalCardDay(sessionId)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    ' While the calling thread sleeps, no other work runs on it. If the caller is
                    ' the UI thread, its message loop is blocked for the two seconds.
                    System.Threading.Thread.Sleep(2000)
                    returnData = GetEBTLocalCardDay()
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        ' CloseApplication exits the process, so neither the Finally below nor the
                        ' Return is reached on this path.
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' Authenticate runs synchronously on the calling thread before the repeat, so any
                ' login UI it shows completes before the read is attempted again.
                returnData = GetEBTLocalCardDay()
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    returnData = GetEBTLocalCardDay()
                Else
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' Same flow as the parameterless overload, except that it calls GetEBTLocalCardDayByDate with
    ''' dt. Every retry calls this overload again, so the date is kept.
    ''' </summary>
    Public Function GetEBTLocalCardDay(ByVal dt As DateTimeOffset) As BusinessObjects.EBTLocalCardDayDataSetEntity Implements IOperationProxyService.GetEBTLocalCardDay
        Dim returnData As New BusinessObjects.EBTLocalCardDayDataSetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            ' dt is a DateTimeOffset, so its offset is sent to the service along with the date and
            ' time.
            returnData = serviceClient.GetEBTLocalCardDayByDate(sessionId, dt)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    ' Once a round passes 10 the shared counter is back at 0, so the next timeout
                    ' in any method starts a fresh silent round.
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    returnData = GetEBTLocalCardDay(dt)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' The date survives the re-login unchanged. Only the session id sent with it is
                ' new.
                returnData = GetEBTLocalCardDay(dt)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    returnData = GetEBTLocalCardDay(dt)
                Else
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' Requests the card-day data for one local agency and an optional clinic. Clinic is
    ''' Nullable(Of Guid) and is passed through as is, so a Nothing clinic is sent as a null value,
    ''' while LocalAgency is always sent.
    ''' </summary>
    Public Function GetEBTLocalCardDayByID(ByVal LocalAgency As System.Guid, ByVal Clinic As Nullable(Of System.Guid)) As BusinessObjects.EBTLocalCardDayDataSetEntity Implements IOperationProxyService.GetEBTLocalCardDayByID
        Dim returnData As New BusinessObjects.EBTLocalCardDayDataSetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            ' Both identifiers go to the service unchanged, and every retry branch below passes
            ' the same pair again.
            returnData = serviceClient.GetEBTLocalCardDayByID(sessionId, LocalAgency, Clinic)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    ' The same agency and clinic are sent on the retry, with a newly built client.
                    returnData = GetEBTLocalCardDayByID(LocalAgency, Clinic)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' Because the session id is read at the top of each attempt, the repeat picks up
                ' whatever id the login stored in the workitem.
                returnData = GetEBTLocalCardDayByID(LocalAgency, Clinic)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    ' A Retry from the connectivity dialog repeats immediately, with no sleep and
                    ' no counter change.
                    returnData = GetEBTLocalCardDayByID(LocalAgency, Clinic)
                Else
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' Fetches the EBT cards available for check-out together with their agency, passing only the
    ''' session id, and retries through the shared catch chain.
    ''' </summary>
    Public Function GetEBTAvailableCardsWithAgency() As BusinessObjects.EBTCardAvailableForCheckOutDataSetEntity Implements IOperationProxyService.GetEBTAvailableCardsWithAgency
        Dim returnData As New BusinessObjects.EBTCardAvailableForCheckOutDataSetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            ' A success leaves _timesTried untouched, so a count built up by earlier timeouts
            ' carries into the next call of any method.
            returnData = serviceClient.GetEBTAvailableCardsWithAgency(sessionId)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    ' The two-second wait applies only to timeouts. Communication failures retried
                    ' from the dialog below repeat without it.
                    System.Threading.Thread.Sleep(2000)
                    returnData = GetEBTAvailableCardsWithAgency()
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' If the second attempt also finds no session, it goes through login again in its
                ' own nested frame.
                returnData = GetEBTAvailableCardsWithAgency()
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    ' The nested call builds its own client, so a failed channel is not reused.
                    returnData = GetEBTAvailableCardsWithAgency()
                Else
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' Reads the local and outside EBT card stock with only the session id. Its error handling
    ''' follows the same order as the other Get methods: timeout, expired session, typed fault,
    ''' untyped fault, anything else.
    ''' </summary>
    Public Function GetEBTStockLocalOutsideCard() As BusinessObjects.EBTStockLocalOutsideCardDataSetEntity Implements IOperationProxyService.GetEBTStockLocalOutsideCard
        Dim returnData As New BusinessObjects.EBTStockLocalOutsideCardDataSetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            ' The result is a single dataset entity built by the service, returned to the caller
            ' without further processing.
            returnData = serviceClient.GetEBTStockLocalOutsideCard(sessionId)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        ' Reaching this reset with a workitem means the box was shown and the user
                        ' chose Retry, so the timeouts begin a new round of silent retries.
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    returnData = GetEBTStockLocalOutsideCard()
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            ' The session check runs before the typed rethrow, so an expired session never reaches
            ' ReThrowException.
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                returnData = GetEBTStockLocalOutsideCard()
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    ' The connectivity dialog is shown again if this repeat fails the same way,
                    ' once per failure.
                    returnData = GetEBTStockLocalOutsideCard()
                Else
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' Fetches the local agency and clinic EBT stock for the current session. Each attempt uses a
    ''' new client on the configured endpoint.
    ''' </summary>
    Public Function GetLAClinicEBTStock() As BusinessObjects.LAClinicEBTStockDatasetEntity Implements IOperationProxyService.GetLAClinicEBTStock
        Dim returnData As New BusinessObjects.LAClinicEBTStockDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            ' Any exception from the call leaves the Try at this point, and the catches below are
            ' tried in order, most specific first.
            returnData = serviceClient.GetLAClinicEBTStock(sessionId)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    ' Counting from 3, the timeout that finds the counter at 10 is the eighth in a
                    ' row here, and with a workitem it is the one that shows the box.
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    returnData = GetLAClinicEBTStock()
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' The repeat returns its own dataset, which replaces the empty entity held by this
                ' frame.
                returnData = GetLAClinicEBTStock()
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    returnData = GetLAClinicEBTStock()
                Else
                    CloseApplication()
                End If
            End If
        Finally
            ' On a successful call nothing else closes this client, so this Abort is what releases
            ' it.
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' Fetches the local agency and clinic FI stock for the current session, following the shared
    ''' retry and rethrow rules.
    ''' </summary>
    Public Function GetLAClinicFIStock() As BusinessObjects.LAClinicFIStockDatasetEntity Implements IOperationProxyService.GetLAClinicFIStock
        Dim returnData As New BusinessObjects.LAClinicFIStockDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            ' Without a workitem, the Items access above throws before any request is sent, and
            ' the general catch turns that into a plain Exception.
            returnData = serviceClient.GetLAClinicFIStock(sessionId)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    ' The sleep and the nested call happen inside this catch block, so an
                    ' exception from the retry is not caught again by this frame.
                    returnData = GetLAClinicFIStock()
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                returnData = GetLAClinicFIStock()
            Else
                ' The thrown exception's Data carries "ErrorID" only when the service supplied a
                ' non-zero ErrorId.
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    returnData = GetLAClinicFIStock()
                Else
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' Fetches the non-serialized inventory dataset for the current session.
    ''' SaveNonSerializedInventory sends the edited entity back.
    ''' </summary>
    Public Function GetNonSerializedInventory() As BusinessObjects.NonSerializedInventoryDatasetEntity Implements IOperationProxyService.GetNonSerializedInventory
        Dim returnData As New BusinessObjects.NonSerializedInventoryDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            ' The session id read just above is the only argument, so two attempts under the same
            ' session send identical requests.
            returnData = serviceClient.GetNonSerializedInventory(sessionId)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        ' Without a workitem, the timeout that takes the counter past 10 is
                        ' rethrown here, and the counter is already back at 0 for the next call.
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    returnData = GetNonSerializedInventory()
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' The repeat reads the SessionID item again and sends the id the login left there.
                returnData = GetNonSerializedInventory()
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    ' With a workitem, a communication failure always goes through the dialog, and
                    ' only Retry reaches this line.
                    returnData = GetNonSerializedInventory()
                Else
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' Fetches the outreach log dataset for the current session, with the same timeout, re-login
    ''' and dialog handling as the other reads.
    ''' </summary>
    Public Function GetOutreachLog() As BusinessObjects.OutreachLogDatasetEntity Implements IOperationProxyService.GetOutreachLog
        Dim returnData As New BusinessObjects.OutreachLogDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            ' The service call blocks until a result or an exception arrives, and the catches
            ' below decide between returning, retrying, rethrowing and exiting.
            returnData = serviceClient.GetOutreachLog(sessionId)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        ' The reset happens before the workitem test, so with a workitem the
                        ' counter restarts at 0 and the wait and retry still follow.
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    returnData = GetOutreachLog()
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' The re-login happens inside the catch block, so an exception from Authenticate
                ' propagates out of this method without being retried.
                returnData = GetOutreachLog()
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    returnData = GetOutreachLog()
                Else
                    ' Cancel in the connectivity dialog ends the process rather than letting the
                    ' caller handle the failure.
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' Fetches the serialized inventory dataset for the current session. The matching save is
    ''' SaveSerializedInventory.
    ''' </summary>
    Public Function GetSerializedInventory() As BusinessObjects.SerializedInventoryDatasetEntity Implements IOperationProxyService.GetSerializedInventory
        Dim returnData As New BusinessObjects.SerializedInventoryDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            ' Reaching the line after this call means success. Every failure jumps to a catch
            ' before returnData is replaced.
            returnData = serviceClient.GetSerializedInventory(sessionId)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    ' The retry runs the full method again, including a new session lookup, so a
                    ' session changed meanwhile by another call is used.
                    returnData = GetSerializedInventory()
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                returnData = GetSerializedInventory()
            Else
                ' This typed rethrow also handles a missing-session fault whose text differs from
                ' the expected message.
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    returnData = GetSerializedInventory()
                Else
                    CloseApplication()
                End If
            End If
        Finally
            ' If CloseApplication was called in a catch above, the process has already ended and
            ' this line is not reached.
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' Fetches the staff dataset for the current session. SaveStaff sends it back and marks it when
    ''' offline.
    ''' </summary>
    Public Function GetStaff() As BusinessObjects.StaffDatasetEntity Implements IOperationProxyService.GetStaff
        Dim returnData As New BusinessObjects.StaffDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            ' A timeout here adds to the same _timesTried that all other methods use.
            returnData = serviceClient.GetStaff(sessionId)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    ' With the counter reset and Retry chosen, a new round starts; a user who
                    ' keeps choosing Retry sees the box once every eleven timeouts.
                    returnData = GetStaff()
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' The re-login path does not change _timesTried, so a count built up by earlier
                ' timeouts is kept.
                returnData = GetStaff()
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    returnData = GetStaff()
                Else
                    ' The CommunicationException reason was already shown in the dialog; no
                    ' exception reaches the caller on this path.
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' The only Get method that closes its client after a successful call; the others only abort
    ''' it when the call ends.
    ''' </summary>
    Public Function GetStateEBTInventory() As BusinessObjects.StateEBTInventoryDatasetEntity Implements IOperationProxyService.GetStateEBTInventory
        ' Fetches the state EBT inventory for the current session, with the same catch chain as
        ' the other Get methods.
        Dim returnData As New BusinessObjects.StateEBTInventoryDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            returnData = serviceClient.GetStateEBTInventory(sessionId)
            ' If Close itself fails, its exception lands in the catches below, so a failed close
            ' can lead to a repeat of the whole read although the data already arrived.
            serviceClient.Close()
        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    ' On a retry, the nested call's own Close handles its client, and this frame's
                    ' client was aborted above.
                    returnData = GetStateEBTInventory()
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                returnData = GetStateEBTInventory()
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    returnData = GetStateEBTInventory()
                Else
                    CloseApplication()
                End If
            End If
        Finally
            ' After a successful Close, this Abort has nothing left to release.
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' Fetches the state FI dataset for the current session. SaveStateFI writes it back.
    ''' </summary>
    Public Function GetStateFI() As BusinessObjects.StateFIDatasetEntity Implements IOperationProxyService.GetStateFI
        Dim returnData As New BusinessObjects.StateFIDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            ' The result is returned as the service built it. This method does not change the
            ' dataset.
            returnData = serviceClient.GetStateFI(sessionId)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    ' The argument-free retry reads the current session again before sending.
                    returnData = GetStateFI()
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' With no arguments to carry, the repeat after login differs from the first
                ' attempt only in the session id it reads.
                returnData = GetStateFI()
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ' The rethrown Exception drops the FaultException type, so callers catching
            ' FaultException will not see it.
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    returnData = GetStateFI()
                Else
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' Fetches the time-study staff dataset for the current session. SaveTimeStudyStaff writes it
    ''' back and marks it when offline.
    ''' </summary>
    Public Function GetTimeStudyStaff() As BusinessObjects.TimeStudyStaffDatasetEntity Implements IOperationProxyService.GetTimeStudyStaff
        Dim returnData As New BusinessObjects.TimeStudyStaffDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            Dim sessionId As Guid
            If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
            ' Any failure of this single call is classified by the catches below. Nothing before
            ' it is retried separately.
            returnData = serviceClient.GetTimeStudyStaff(sessionId)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    ' Ten pauses of two seconds precede either the box or, without a workitem, the
                    ' rethrow of the eleventh timeout in a row.
                    System.Threading.Thread.Sleep(2000)
                    returnData = GetTimeStudyStaff()
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' The root workitem holds the re-login flag, so it is visible beyond this
                ' workitem.
                returnData = GetTimeStudyStaff()
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    returnData = GetTimeStudyStaff()
                Else
                    ' On this path the process ends with exit code 0 after the user's Cancel.
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

#End Region

#Region "Save"

    ''' <summary>
    ''' Sends the edited dual-participation dataset together with the same date, agency, clinic and
    ''' ResolvedIn values used to read it, and returns the dataset the service sends back. The
    ''' entity's SessionID is overwritten in place, so the caller's object carries the current id
    ''' after the call. The entity must not be Nothing, because its SessionID is read before the
    ''' call.
    ''' </summary>
    Public Function SaveDualParticipation(ByVal entity As BusinessObjects.DualParticipationDatasetEntity, ByVal matchDate As Date, ByVal LocalAgency As Guid, ByVal Clinic As Guid, ByVal ResolvedIn As Boolean) As BusinessObjects.DualParticipationDatasetEntity Implements IOperationProxyService.SaveDualParticipation
        Dim returnData As New BusinessObjects.DualParticipationDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            ' Unlike the Get methods, the save tests for a workitem first. A save can therefore
            ' run without one and send whatever SessionID the entity already holds.
            If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                Dim sessionId As Guid = CType(_workitem.Items.Get("SessionID"), Guid)
                ' The id is written only when it differs, so an entity that already carries the
                ' current session is left untouched.
                If Not entity.SessionID.Equals(sessionId) Then
                    entity.SessionID = sessionId
                End If
            End If
            returnData = serviceClient.SaveDualParticipation(entity, matchDate, LocalAgency, Clinic, ResolvedIn)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            ' The timeout handling matches the Get methods. Without a workitem, the eleventh
            ' consecutive timeout from a counter at 0 is rethrown to the caller.
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    returnData = SaveDualParticipation(entity, matchDate, LocalAgency, Clinic, ResolvedIn)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            ' Without a workitem there is no login to run, so an expired session is rethrown like
            ' any other fault.
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) AndAlso _workitem IsNot Nothing Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' The new session id from the login is written into the entity before the repeat.
                ' The repeat's opening check would copy it too, since a workitem is present on
                ' this path.
                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                entity.SessionID = sessionId
                returnData = SaveDualParticipation(entity, matchDate, LocalAgency, Clinic, ResolvedIn)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            ' Without a workitem, a communication failure repeats at once, and the failure that
            ' takes the shared counter past 10 is rethrown to the caller. The five saves that mark
            ' offline data also wait one minute before each repeat.
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    ' With a workitem, the user chose Retry in the dialog, so this repeat is
                    ' neither counted nor delayed.
                    If _workitem Is Nothing Then
                        _timesTried += 1
                        If _timesTried > 10 Then
                            _timesTried = 0
                            Throw
                        End If
                    End If
                    returnData = SaveDualParticipation(entity, matchDate, LocalAgency, Clinic, ResolvedIn)
                Else
                    CloseApplication()
                End If
            End If
        Finally
            ' Aborted after any nested save has finished, so several clients can be open at once
            ' only while a retry chain is in progress.
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

    ''' <summary>
    ''' Saves a local card-day dataset. Unlike the inventory, outreach, staff and time-study saves,
    ''' it does not mark the entity for offline use.
    ''' </summary>
    Public Function SaveEBTLocalCardDay(ByVal entity As BusinessObjects.EBTLocalCardDayDataSetEntity) As BusinessObjects.EBTLocalCardDayDataSetEntity Implements IOperationProxyService.SaveEBTLocalCardDay
        Dim returnData As New BusinessObjects.EBTLocalCardDayDataSetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            ' The entity is changed in place, so the same object passed by the caller is the one
            ' every retry resends.
            If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                Dim sessionId As Guid = CType(_workitem.Items.Get("SessionID"), Guid)
                If Not entity.SessionID.Equals(sessionId) Then
                    entity.SessionID = sessionId
                End If
            End If
            ' The service returns its own copy of the dataset, which becomes the result. The
            ' caller's entity is not refreshed from it.
            returnData = serviceClient.SaveEBTLocalCardDay(entity)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    returnData = SaveEBTLocalCardDay(entity)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) AndAlso _workitem IsNot Nothing Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                ' The entity keeps this session id after the call returns, whether or not the
                ' repeat succeeds.
                entity.SessionID = sessionId
                returnData = SaveEBTLocalCardDay(entity)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    ' Without a workitem, starting from 0, ten communication failures each repeat
                    ' at once, and the eleventh is rethrown below as the original
                    ' CommunicationException, not a wrapped one.
                    If _workitem Is Nothing Then
                        _timesTried += 1
                        If _timesTried > 10 Then
                            _timesTried = 0
                            Throw
                        End If
                    End If
                    returnData = SaveEBTLocalCardDay(entity)
                Else
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function
    ''' <summary>
    ''' Overload that saves through the service's SaveEBTLocalCardDayByDate operation with dt. Every
    ''' retry keeps both the entity and the date.
    ''' </summary>
    Public Function SaveEBTLocalCardDay(ByVal entity As BusinessObjects.EBTLocalCardDayDataSetEntity, ByVal dt As DateTimeOffset) As BusinessObjects.EBTLocalCardDayDataSetEntity Implements IOperationProxyService.SaveEBTLocalCardDay
        Dim returnData As New BusinessObjects.EBTLocalCardDayDataSetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                Dim sessionId As Guid = CType(_workitem.Items.Get("SessionID"), Guid)
                ' Only the session id is changed before sending. The date and the rest of the
                ' entity go as the caller supplied them.
                If Not entity.SessionID.Equals(sessionId) Then
                    entity.SessionID = sessionId
                End If
            End If
            ' The date is sent with its offset as a DateTimeOffset, alongside the entity.
            returnData = serviceClient.SaveEBTLocalCardDayByDate(entity, dt)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    returnData = SaveEBTLocalCardDay(entity, dt)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) AndAlso _workitem IsNot Nothing Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                entity.SessionID = sessionId
                ' The same entity and date are sent again after login, now carrying the new
                ' session id.
                returnData = SaveEBTLocalCardDay(entity, dt)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    If _workitem Is Nothing Then
                        _timesTried += 1
                        If _timesTried > 10 Then
                            _timesTried = 0
                            Throw
                        End If
                    End If
                    ' Reached after a dialog Retry, or after a background failure below the limit,
                    ' and in both cases with no pause.
                    returnData = SaveEBTLocalCardDay(entity, dt)
                Else
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function
    ''' <summary>
    ''' Saves the local and outside EBT card stock dataset. The session id in the entity is
    ''' refreshed first, with no offline marking.
    ''' </summary>
    Public Function SaveEBTStockLocalOutsideCard(ByVal entity As BusinessObjects.EBTStockLocalOutsideCardDataSetEntity) As BusinessObjects.EBTStockLocalOutsideCardDataSetEntity Implements IOperationProxyService.SaveEBTStockLocalOutsideCard
        Dim returnData As New BusinessObjects.EBTStockLocalOutsideCardDataSetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                Dim sessionId As Guid = CType(_workitem.Items.Get("SessionID"), Guid)
                If Not entity.SessionID.Equals(sessionId) Then
                    entity.SessionID = sessionId
                End If
            End If
            ' The dataset returned by the service, not the entity sent, is what the caller
            ' receives.
            returnData = serviceClient.SaveEBTStockLocalOutsideCard(entity)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        ' Background callers get the TimeoutException back only on the timeout
                        ' that passes the limit. Until then the save is retried every two seconds.
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    returnData = SaveEBTStockLocalOutsideCard(entity)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) AndAlso _workitem IsNot Nothing Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                entity.SessionID = sessionId
                ' A repeated expired-session fault leads to another login and another save, with
                ' no counter involved.
                returnData = SaveEBTStockLocalOutsideCard(entity)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    If _workitem Is Nothing Then
                        _timesTried += 1
                        If _timesTried > 10 Then
                            _timesTried = 0
                            Throw
                        End If
                    End If
                    ' No pause separates these repeats, so a background caller can send up to
                    ' eleven attempts in quick succession before the rethrow.
                    returnData = SaveEBTStockLocalOutsideCard(entity)
                Else
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function
    ''' <summary>
    ''' Saves the local agency and clinic EBT stock dataset under the current session and returns
    ''' the service's copy.
    ''' </summary>
    Public Function SaveLAClinicEBTStock(ByVal entity As BusinessObjects.LAClinicEBTStockDatasetEntity) As BusinessObjects.LAClinicEBTStockDatasetEntity Implements IOperationProxyService.SaveLAClinicEBTStock
        Dim returnData As New BusinessObjects.LAClinicEBTStockDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                Dim sessionId As Guid = CType(_workitem.Items.Get("SessionID"), Guid)
                ' When the workitem has no SessionID item, the entity's existing id is left as it
                ' is.
                If Not entity.SessionID.Equals(sessionId) Then
                    entity.SessionID = sessionId
                End If
            End If
            returnData = serviceClient.SaveLAClinicEBTStock(entity)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    ' The timed-out client was aborted before this pause, and the nested save uses
                    ' a new one.
                    System.Threading.Thread.Sleep(2000)
                    returnData = SaveLAClinicEBTStock(entity)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) AndAlso _workitem IsNot Nothing Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                entity.SessionID = sessionId
                ' The save is resent in full after login. The service may therefore receive the
                ' same changes again if the first attempt had been applied before the fault; that
                ' depends on the service.
                returnData = SaveLAClinicEBTStock(entity)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    If _workitem Is Nothing Then
                        _timesTried += 1
                        If _timesTried > 10 Then
                            _timesTried = 0
                            Throw
                        End If
                    End If
                    ' Every repeat runs the whole method again, including the session refresh at
                    ' the top.
                    returnData = SaveLAClinicEBTStock(entity)
                Else
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function
    ''' <summary>
    ''' Saves the local agency and clinic FI stock dataset, with the same session refresh and retry
    ''' rules as the other saves that do not mark offline data.
    ''' </summary>
    Public Function SaveLAClinicFIStock(ByVal entity As BusinessObjects.LAClinicFIStockDatasetEntity) As BusinessObjects.LAClinicFIStockDatasetEntity Implements IOperationProxyService.SaveLAClinicFIStock
        Dim returnData As New BusinessObjects.LAClinicFIStockDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                Dim sessionId As Guid = CType(_workitem.Items.Get("SessionID"), Guid)
                If Not entity.SessionID.Equals(sessionId) Then
                    entity.SessionID = sessionId
                End If
            End If
            ' The entity is sent as it stands after the session refresh; this method makes no
            ' other change to it.
            returnData = serviceClient.SaveLAClinicFIStock(entity)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    ' The entity already carries the refreshed session id from the first attempt,
                    ' and the repeat checks it again.
                    returnData = SaveLAClinicFIStock(entity)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) AndAlso _workitem IsNot Nothing Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                entity.SessionID = sessionId
                returnData = SaveLAClinicFIStock(entity)
            Else
                ' The typed rethrow happens for every other fault, and for an expired session when
                ' there is no workitem to log in with.
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    If _workitem Is Nothing Then
                        _timesTried += 1
                        If _timesTried > 10 Then
                            _timesTried = 0
                            Throw
                        End If
                    End If
                    ' A background failure below the limit leads here straight after the counter
                    ' increment.
                    returnData = SaveLAClinicFIStock(entity)
                Else
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function
    ''' <summary>
    ''' Saves the non-serialized inventory dataset. When the client is offline, the entity is first
    ''' marked as disconnected and stamped with the application version, and then its session id is
    ''' refreshed. It is one of the five saves that pause for a minute between background retries.
    ''' </summary>
    Public Function SaveNonSerializedInventory(ByVal entity As BusinessObjects.NonSerializedInventoryDatasetEntity) As BusinessObjects.NonSerializedInventoryDatasetEntity Implements IOperationProxyService.SaveNonSerializedInventory
        Dim returnData As New BusinessObjects.NonSerializedInventoryDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            If Not _isconnected Then
                'set disconnected to true when offline
                entity.Disconnected = True
                ' Application.ProductVersion is the version string of the running client, and it
                ' is written on every attempt while offline, retries included.
                entity.Version = Application.ProductVersion
            End If
            ' The offline marks are set before the session check, so they are present whether or
            ' not a workitem exists.
            If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                Dim sessionId As Guid = CType(_workitem.Items.Get("SessionID"), Guid)
                If Not entity.SessionID.Equals(sessionId) Then
                    entity.SessionID = sessionId
                End If
            End If
            returnData = serviceClient.SaveNonSerializedInventory(entity)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    ' The offline marks are already on the entity, so the retry only sets them
                    ' again.
                    returnData = SaveNonSerializedInventory(entity)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) AndAlso _workitem IsNot Nothing Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                entity.SessionID = sessionId
                ' After login, the entity keeps its offline marks and receives the new session id.
                returnData = SaveNonSerializedInventory(entity)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    If _workitem Is Nothing Then
                        _timesTried += 1
                        If _timesTried > 10 Then
                            _timesTried = 0
                            Throw
                        End If
                        ' Starting from 0, ten background failures each wait 60 seconds, so about
                        ' ten minutes pass before the eleventh failure is rethrown.
                        System.Threading.Thread.Sleep(60000)
                        returnData = SaveNonSerializedInventory(entity)
                    Else
                        ' With a workitem, the user has just chosen Retry in the dialog, so the
                        ' save repeats at once without the one-minute wait.
                        returnData = SaveNonSerializedInventory(entity)
                    End If
                Else
                    ' Cancel from the dialog closes the application. The rethrow branch applies
                    ' only when no workitem exists.
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function
    ''' <summary>
    ''' Saves the outreach log dataset. When the client is offline, the entity is first marked as
    ''' disconnected and stamped with the application version, and failures without a workitem wait
    ''' a minute before each repeat.
    ''' </summary>
    Public Function SaveOutreachLog(ByVal entity As BusinessObjects.OutreachLogDatasetEntity) As BusinessObjects.OutreachLogDatasetEntity Implements IOperationProxyService.SaveOutreachLog
        Dim returnData As New BusinessObjects.OutreachLogDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            If Not _isconnected Then
                'set disconnected to true when offline
                entity.Disconnected = True
                ' The disconnected flag and the version are set on the caller's own entity object,
                ' so they remain set after the call.
                entity.Version = Application.ProductVersion
            End If
            If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                Dim sessionId As Guid = CType(_workitem.Items.Get("SessionID"), Guid)
                If Not entity.SessionID.Equals(sessionId) Then
                    entity.SessionID = sessionId
                End If
            End If
            ' The service's returned dataset becomes the result, and the marked entity stays with
            ' the caller.
            returnData = serviceClient.SaveOutreachLog(entity)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    ' Timeouts use the two-second pause, not the one-minute one, even for this
                    ' offline-aware save.
                    returnData = SaveOutreachLog(entity)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) AndAlso _workitem IsNot Nothing Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                entity.SessionID = sessionId
                ' The repeat after login sends the same marked entity with its new session id.
                returnData = SaveOutreachLog(entity)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    If _workitem Is Nothing Then
                        _timesTried += 1
                        If _timesTried > 10 Then
                            _timesTried = 0
                            Throw
                        End If
                        ' This one-minute wait blocks the calling thread, and it applies only to
                        ' communication failures without a workitem.
                        System.Threading.Thread.Sleep(60000)
                        returnData = SaveOutreachLog(entity)
                    Else
                        returnData = SaveOutreachLog(entity)
                    End If
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function
    ''' <summary>
    ''' Saves the serialized inventory dataset, marking it as disconnected with the application
    ''' version when offline, then refreshing its session id before sending.
    ''' </summary>
    Public Function SaveSerializedInventory(ByVal entity As BusinessObjects.SerializedInventoryDatasetEntity) As BusinessObjects.SerializedInventoryDatasetEntity Implements IOperationProxyService.SaveSerializedInventory
        Dim returnData As New BusinessObjects.SerializedInventoryDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            If Not _isconnected Then
                'set disconnected to true when offline
                entity.Disconnected = True
                ' Each attempt sets the version again, so a retry sends the same value.
                entity.Version = Application.ProductVersion
            End If
            If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                Dim sessionId As Guid = CType(_workitem.Items.Get("SessionID"), Guid)
                If Not entity.SessionID.Equals(sessionId) Then
                    entity.SessionID = sessionId
                End If
            End If
            ' The result is the dataset returned by the service. The caller's entity keeps any
            ' marks and session id set above.
            returnData = serviceClient.SaveSerializedInventory(entity)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    ' Each timeout retry repeats the offline marking and the session check before
                    ' the call.
                    returnData = SaveSerializedInventory(entity)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) AndAlso _workitem IsNot Nothing Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                entity.SessionID = sessionId
                ' The re-login keeps _timesTried unchanged, so background failure counting
                ' continues from where it was.
                returnData = SaveSerializedInventory(entity)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    If _workitem Is Nothing Then
                        _timesTried += 1
                        If _timesTried > 10 Then
                            _timesTried = 0
                            Throw
                        End If
                        ' The counter was raised just above, so the wait happens only while the
                        ' count is still at 10 or below.
                        System.Threading.Thread.Sleep(60000)
                        returnData = SaveSerializedInventory(entity)
                    Else
                        returnData = SaveSerializedInventory(entity)
                    End If
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function
    ''' <summary>
    ''' Saves the staff dataset, marking it as disconnected with the application version when
    ''' offline and stamping the current session id, with the one-minute background wait between
    ''' communication retries.
    ''' </summary>
    Public Function SaveStaff(ByVal entity As BusinessObjects.StaffDatasetEntity) As BusinessObjects.StaffDatasetEntity Implements IOperationProxyService.SaveStaff
        Dim returnData As New BusinessObjects.StaffDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            If Not _isconnected Then
                'set disconnected to true when offline
                entity.Disconnected = True
                ' Both fields are set only while _isconnected is False; an online save leaves them
                ' as the caller set them.
                entity.Version = Application.ProductVersion
            End If
            If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                Dim sessionId As Guid = CType(_workitem.Items.Get("SessionID"), Guid)
                If Not entity.SessionID.Equals(sessionId) Then
                    entity.SessionID = sessionId
                End If
            End If
            ' A fault from this call is answered by the catches below, and a save rejected by the
            ' service reaches the caller as a plain Exception.
            returnData = serviceClient.SaveStaff(entity)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    ' The same staff entity is resent after two seconds, carrying the marks it
                    ' already has.
                    returnData = SaveStaff(entity)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) AndAlso _workitem IsNot Nothing Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                entity.SessionID = sessionId
                ' The new session id is copied into the entity before the resend, so the service
                ' sees the renewed session.
                returnData = SaveStaff(entity)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    If _workitem Is Nothing Then
                        _timesTried += 1
                        If _timesTried > 10 Then
                            _timesTried = 0
                            Throw
                        End If
                        System.Threading.Thread.Sleep(60000)
                        ' A background caller is held for the full minute before each repeat, and
                        ' for about ten minutes over a full round starting from 0.
                        returnData = SaveStaff(entity)
                    Else
                        returnData = SaveStaff(entity)
                    End If
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function
    ''' <summary>
    ''' Saves state EBT inventory. It does not mark offline data, and without a workitem a
    ''' communication failure repeats at once, up to the shared limit.
    ''' </summary>
    Public Function SaveStateEBTInventory(ByVal entity As BusinessObjects.StateEBTInventoryDatasetEntity) As BusinessObjects.StateEBTInventoryDatasetEntity Implements IOperationProxyService.SaveStateEBTInventory
        ' Its result is the state EBT inventory dataset returned by the service.
        Dim returnData As New BusinessObjects.StateEBTInventoryDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                Dim sessionId As Guid = CType(_workitem.Items.Get("SessionID"), Guid)
                If Not entity.SessionID.Equals(sessionId) Then
                    entity.SessionID = sessionId
                End If
            End If
            ' The entity carries the session id refreshed just above, or its own id when there is
            ' no workitem.
            returnData = serviceClient.SaveStateEBTInventory(entity)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    ' The nested save uses a new client, and this frame's client has already been
                    ' aborted.
                    returnData = SaveStateEBTInventory(entity)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) AndAlso _workitem IsNot Nothing Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                entity.SessionID = sessionId
                ' The entity receives the new session id before the resend.
                returnData = SaveStateEBTInventory(entity)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    If _workitem Is Nothing Then
                        _timesTried += 1
                        If _timesTried > 10 Then
                            _timesTried = 0
                            Throw
                        End If
                    End If
                    ' Background repeats happen at once, counted against the shared limit of 10.
                    returnData = SaveStateEBTInventory(entity)
                Else
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function
    ''' <summary>
    ''' Saves the state FI dataset, refreshing its session id first, with no offline marking.
    ''' </summary>
    Public Function SaveStateFI(ByVal entity As BusinessObjects.StateFIDatasetEntity) As BusinessObjects.StateFIDatasetEntity Implements IOperationProxyService.SaveStateFI
        Dim returnData As New BusinessObjects.StateFIDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            If (_workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID")) Then
                Dim sessionId As Guid = CType(_workitem.Items.Get("SessionID"), Guid)
                If Not entity.SessionID.Equals(sessionId) Then
                    entity.SessionID = sessionId
                End If
            End If
            ' The returned dataset is the result. On failure the catches below decide what
            ' happens.
            returnData = serviceClient.SaveStateFI(entity)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    ' The entity is resent unchanged except for any session refresh at the top of
                    ' the nested call.
                    returnData = SaveStateFI(entity)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) AndAlso _workitem IsNot Nothing Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' Unlike the other saves, the entity's SessionID is not set here after login. The
                ' repeat's opening check copies the new id in from the workitem instead.
                returnData = SaveStateFI(entity)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    If _workitem Is Nothing Then
                        _timesTried += 1
                        If _timesTried > 10 Then
                            _timesTried = 0
                            Throw
                        End If
                    End If
                    ' Without a workitem, a failure below the limit repeats immediately, and the
                    ' one that passes 10 is rethrown above.
                    returnData = SaveStateFI(entity)
                Else
                    CloseApplication()
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function
    ''' <summary>
    ''' Saves the time-study staff dataset, marking it as disconnected with the application version
    ''' when offline, stamping the session id, and pausing a minute between background communication
    ''' retries.
    ''' </summary>
    Public Function SaveTimeStudyStaff(ByVal entity As BusinessObjects.TimeStudyStaffDatasetEntity) As BusinessObjects.TimeStudyStaffDatasetEntity Implements IOperationProxyService.SaveTimeStudyStaff
        Dim returnData As New BusinessObjects.TimeStudyStaffDatasetEntity
        Dim serviceClient As New OperationServiceClient(_endpoint)
        Try
            If Not _isconnected Then
                'set disconnected to true when offline
                entity.Disconnected = True
                ' The version is the client application's own product version, taken at the time
                ' of the save.
                entity.Version = Application.ProductVersion
            End If
            If _workitem IsNot Nothing AndAlso _workitem.Items.Contains("SessionID") Then
                Dim sessionId As Guid = CType(_workitem.Items.Get("SessionID"), Guid)
                If Not entity.SessionID.Equals(sessionId) Then
                    entity.SessionID = sessionId
                End If
            End If
            ' The service returns the saved dataset, which becomes this method's result.
            returnData = serviceClient.SaveTimeStudyStaff(entity)

        Catch ex As TimeoutException
            If (serviceClient IsNot Nothing) Then
                serviceClient.Abort()
            End If
            Dim showMessageBox As Boolean = (_timesTried = 10)
            Dim action As MsgBoxResult = ReThrowException(ex, showMessageBox)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    _timesTried += 1
                    If _timesTried > 10 Then
                        _timesTried = 0
                        If _workitem Is Nothing Then
                            Throw
                        End If
                    End If
                    System.Threading.Thread.Sleep(2000)
                    ' The repeat rebuilds the client and reapplies the offline marks and the
                    ' session check.
                    returnData = SaveTimeStudyStaff(entity)
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) AndAlso _workitem IsNot Nothing Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                Dim sessionId As Guid
                If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                entity.SessionID = sessionId
                ' The renewed session id goes into the entity, and the save is resent in a nested
                ' call.
                returnData = SaveTimeStudyStaff(entity)
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    If _workitem Is Nothing Then
                        _timesTried += 1
                        If _timesTried > 10 Then
                            _timesTried = 0
                            Throw
                        End If
                        System.Threading.Thread.Sleep(60000)
                        ' The wait comes after the counter check, so the failure that passes 10 is
                        ' rethrown without a final pause.
                        returnData = SaveTimeStudyStaff(entity)
                    Else
                        returnData = SaveTimeStudyStaff(entity)
                    End If
                Else
                    If _workitem Is Nothing Then
                        Throw
                    Else
                        CloseApplication()
                    End If
                End If
            End If
        Finally
            serviceClient.Abort()
        End Try
        Return returnData
    End Function

#End Region

#Region "Synch"


    ''' <summary>
    ''' Sends the current session id to the service's SetSessionForSynch operation and returns its
    ''' Boolean result. There is no TimeoutException catch here, so a timeout reaches the general
    ''' catch and is rethrown as a plain Exception, because it is not a CommunicationException.
    ''' _timesTried is never used.
    ''' </summary>
    Public Function SetSessionForSynch() As Boolean Implements IOperationProxyService.SetSessionForSynch
        Dim returnData As Boolean
        Try
            ' Leaving the Using block disposes the client, which closes it, and an exception from
            ' that close falls into the catches below as well.
            Using serviceClient As New OperationServiceClient(_endpoint)
                Dim sessionId As Guid
                ' The workitem must already be injected, because Items is read without a null
                ' check.
                If _workitem.Items.Contains("SessionID") Then sessionId = CType(_workitem.Items.Get("SessionID"), Guid)
                returnData = serviceClient.SetSessionForSynch(sessionId)
            End Using
        Catch fe As FaultException(Of TALMEBEX.Services.Base.BusinessObjects.TALMEBEXServiceException)
            If fe.Message.Equals("Session does not exist", StringComparison.CurrentCultureIgnoreCase) Then
                _workitem.RootWorkItem.Items.Add(True, "SetForLoginAgain")
                _workitem.Services.Get(Of Microsoft.Practices.CompositeUI.Services.IAuthenticationService)(True).Authenticate()
                ' After the re-login the request is repeated, and it reads the new session id from
                ' the workitem.
                returnData = SetSessionForSynch()
            Else
                ReThrowException(fe)
            End If
        Catch fe As FaultException
            ReThrowException(fe)
        Catch ex As Exception
            ' A communication failure shows the connectivity dialog when a workitem exists. Any
            ' other error is thrown from inside ReThrowException.
            Dim action As MsgBoxResult = ReThrowException(ex)
            If Not action.Equals(Nothing) Then
                If action.Equals(MsgBoxResult.Retry) Then
                    ' A Retry from the dialog repeats with no pause and no counting.
                    returnData = SetSessionForSynch()
                Else
                    CloseApplication()
                End If
            End If
        End Try
        Return returnData
    End Function

#End Region

#End Region
End Class
End Namespace
