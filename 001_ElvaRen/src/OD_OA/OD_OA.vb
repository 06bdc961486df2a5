Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OD_OA
    
    ''' <summary>
    ''' Client for the MultiSpeak 3.0 OD_OA SOAP binding. The XmlInclude attributes register
    ''' AbstractGeometryType and mspObject with the serializer, so their instances can be written
    ''' and read where a base type is declared. DebuggerStepThrough makes the debugger step over
    ''' these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="OD_OASoap", [Namespace]:="http://www.multispeak.org/Version_3.0"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AbstractGeometryType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mspObject))>  _
    Public Class OD_OA
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing field for the MultiSpeak message header. Every operation sends it, and with
        ''' InOut direction the header from the response is read back into it.
        ''' </summary>
        Private multiSpeakMsgHeaderValueField As MultiSpeakMsgHeader
        
        ''' <summary>
        ''' Each completion callback is created on the first async call of its operation and then
        ''' reused for every later call.
        ''' </summary>
        Private PingURLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for GetMethodsAsync and follows the same create-once rule as the
        ''' PingURL callback above. The synchronous GetMethods never reads or writes it, so it stays
        ''' Nothing in programs that only make blocking calls.
        ''' </summary>
        Private GetMethodsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDomainNamesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDomainMembersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllOutageDetectionDevicesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOutageDetectionDevicesByMeterNoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOutageDetectionDevicesByStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOutageDetectionDevicesByTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOutagedODDevicesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The three Initiate operations each have their own callback field here and below.
        ''' Completions of one operation therefore reach only its own handler and its own event,
        ''' even when calls to several operations overlap.
        ''' </summary>
        Private InitiateOutageDetectionEventRequestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InitiateODEventRequestByObjectOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InitiateODMonitoringRequestByObjectOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DisplayODMonitoringRequestsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelODMonitoringRequestByObjectOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the last of the fifteen callback fields. Its handler raises an event that
        ''' carries no result data, because the matching operation returns nothing.
        ''' </summary>
        Private ModifyODDataForOutageDetectionDeviceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once UseDefaultCredentials was set by the caller, or once the endpoint was
        ''' non-local at construction. While it is false, the Url setter may turn default
        ''' credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint is set first and classified second, because the check below reads Me.Url.
        ''' With a setting whose host is localhost and whose port is 8080, the first branch runs and
        ''' leaves the flag false. With port 80, no explicit port on http, or any other host name,
        ''' the Else branch sets the flag true.
        ''' </summary>
        Public Sub New()
            ' The base SoapHttpClientProtocol constructor runs before anything else. The base Url
            ' and UseDefaultCredentials that the shadowed properties forward to are therefore in
            ' place when the next lines assign them.
            MyBase.New
            ' The endpoint comes from application settings, and the assignment runs through the
            ' shadowed Url setter below. Changing the setting changes the service address without
            ' touching this code.
            Me.Url = My.MySettings.Default.ElvaRen_OD_OA_OD_OA
            ' The configured URL is parsed here. A localhost endpoint on port 1024 or above gets
            ' the caller's default credentials automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed UseDefaultCredentials setter, which marks the
                ' choice as explicit. The next line must run after it to clear that mark again.
                ' Without that reset, a later switch to a remote Url would keep the default
                ' credentials.
                Me.UseDefaultCredentials = true
                ' False records that the credentials were turned on here and not by the caller.
                ' That leaves the Url setter free to revoke them later.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint at construction counts as explicit. From then on the Url
                ' setter never changes UseDefaultCredentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' One header value serves every operation on this instance, so set it before the call that
        ''' needs it.
        ''' </summary>
        Public Property MultiSpeakMsgHeaderValue() As MultiSpeakMsgHeader
            Get
                ' Returns the stored reference, not a copy. SoapHeaderAttribute accepts only
                ' members whose type derives from the class SoapHeader, so any edit made to the
                ' returned object reaches the next request.
                Return Me.multiSpeakMsgHeaderValueField
            End Get
            Set
                ' Stores the reference as given. Every operation's header attribute names this
                ' property by the string MultiSpeakMsgHeaderValue, so renaming it would break that
                ' binding for every call.
                Me.multiSpeakMsgHeaderValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows hides the base property only from code that holds a reference typed as this
        ''' class. An assignment made through a reference typed as SoapHttpClientProtocol goes
        ''' straight to the base Url and skips the credential adjustment below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter adds nothing of its own, so it reports URLs assigned through either
                ' the shadowed or the base path.
                Return MyBase.Url
            End Get
            Set
                ' Example: the constructor saw localhost on port 8080, so default credentials are
                ' on and the flag is false. Assigning a URL for a remote host makes all three
                ' tests true, and the credentials are turned off. Going back to localhost
                ' afterwards does not turn them on again, because in this class only the
                ' constructor does that. AndAlso parses value only when the first two tests pass,
                ' and a malformed value then throws before MyBase.Url changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase directly so the automatic change does not mark the
                    ' choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The assignment comes after the check because the check needs the previous URL.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' This property is shadowed too, with the same caveat as Url. If code sets the base
        ''' property through a base-typed reference, the choice is not marked explicit, and the Url
        ''' setter may still turn default credentials off later.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once the caller sets this, the Url setter stops adjusting it, whatever URL is
                ' assigned afterwards.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' VB creates a hidden field named PingURLCompletedEvent for this event, and
        ''' OnPingURLOperationCompleted tests that field for Nothing to learn whether anyone
        ''' subscribed. Only the async path raises this event. The synchronous PingURL never does.
        ''' </summary>
        Public Event PingURLCompleted As PingURLCompletedEventHandler
        
        ''' <summary>
        ''' Raised once for each GetMethodsAsync call whose completion reaches
        ''' OnGetMethodsOperationCompleted, provided a handler is attached when that method runs. A
        ''' handler attached later does not see earlier results.
        ''' </summary>
        Public Event GetMethodsCompleted As GetMethodsCompletedEventHandler
        
        Public Event GetDomainNamesCompleted As GetDomainNamesCompletedEventHandler
        
        Public Event GetDomainMembersCompleted As GetDomainMembersCompletedEventHandler
        
        ''' <summary>
        ''' This event and the next four each have their own args class, although their five
        ''' synchronous counterparts all return outageDetectionDevice arrays.
        ''' </summary>
        Public Event GetAllOutageDetectionDevicesCompleted As GetAllOutageDetectionDevicesCompletedEventHandler
        
        Public Event GetOutageDetectionDevicesByMeterNoCompleted As GetOutageDetectionDevicesByMeterNoCompletedEventHandler
        
        Public Event GetOutageDetectionDevicesByStatusCompleted As GetOutageDetectionDevicesByStatusCompletedEventHandler
        
        Public Event GetOutageDetectionDevicesByTypeCompleted As GetOutageDetectionDevicesByTypeCompletedEventHandler
        
        Public Event GetOutagedODDevicesCompleted As GetOutagedODDevicesCompletedEventHandler
        
        ''' <summary>
        ''' Like PingURLCompleted, this event and the next two belong to operations whose
        ''' synchronous forms return errorObject arrays.
        ''' </summary>
        Public Event InitiateOutageDetectionEventRequestCompleted As InitiateOutageDetectionEventRequestCompletedEventHandler
        
        Public Event InitiateODEventRequestByObjectCompleted As InitiateODEventRequestByObjectCompletedEventHandler
        
        Public Event InitiateODMonitoringRequestByObjectCompleted As InitiateODMonitoringRequestByObjectCompletedEventHandler
        
        ''' <summary>
        ''' Its synchronous counterpart is the only operation in this class that returns an
        ''' objectRef array.
        ''' </summary>
        Public Event DisplayODMonitoringRequestsCompleted As DisplayODMonitoringRequestsCompletedEventHandler
        
        Public Event CancelODMonitoringRequestByObjectCompleted As CancelODMonitoringRequestByObjectCompletedEventHandler
        
        ''' <summary>
        ''' Subscribers should check Error here. For this operation without a return value, the
        ''' event arguments are the only way an async failure is reported.
        ''' </summary>
        Public Event ModifyODDataForOutageDetectionDeviceCompleted As ModifyODDataForOutageDetectionDeviceCompletedEventHandler
        
        ''' <summary>
        ''' Every operation follows the same pattern. It carries the MultiSpeak header in both
        ''' directions, uses document/literal encoding, and wraps its parameters in an element named
        ''' after the method in the MultiSpeak 3.0 namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MultiSpeakMsgHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.multispeak.org/Version_3.0/PingURL", RequestNamespace:="http://www.multispeak.org/Version_3.0", ResponseNamespace:="http://www.multispeak.org/Version_3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PingURL() As errorObject()
            ' New Object(-1) {} is an empty argument array. In every call, the argument array must
            ' list values in the same order as the method's parameters, because Invoke matches
            ' them by position.
            Dim results() As Object = Me.Invoke("PingURL", New Object(-1) {})
            ' Invoke returns the response values in an array whose first item is the return value.
            ' CType of Nothing yields Nothing, so callers should be ready for Nothing as well as
            ' for an empty array.
            Return CType(results(0),errorObject())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state. Such a call can then only be cancelled with
        ''' CancelAsync(Nothing).
        ''' </summary>
        Public Overloads Sub PingURLAsync()
            Me.PingURLAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync captures the caller's synchronization context and posts completion through
        ''' it. When started from a UI thread, the completed event is raised on that thread. The
        ''' userState passed here is also what CancelAsync uses to find the call.
        ''' </summary>
        Public Overloads Sub PingURLAsync(ByVal userState As Object)
            ' The callback is created only once and reused for every later PingURL async call.
            If (Me.PingURLOperationCompleted Is Nothing) Then
                ' AddressOf binds to this instance, so the cached delegate always routes
                ' completions back to this proxy's handler.
                Me.PingURLOperationCompleted = AddressOf Me.OnPingURLOperationCompleted
            End If
            ' InvokeAsync returns before any response arrives. A failing request does not throw
            ' here. Its exception comes back through the callback as the Error of the
            ' InvokeCompletedEventArgs.
            Me.InvokeAsync("PingURL", New Object(-1) {}, Me.PingURLOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The Object parameter matches the SendOrPostCallback signature. The value InvokeAsync
        ''' passes in is an InvokeCompletedEventArgs, and the cast below depends on that.
        ''' </summary>
        Private Sub OnPingURLOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the result is dropped silently, including any error or
            ' cancellation.
            If (Not (Me.PingURLCompletedEvent) Is Nothing) Then
                ' Results, Error, Cancelled and UserState are forwarded unchanged into the
                ' operation's own event arguments.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Me is passed as the sender, so a handler shared by several proxy instances can
                ' tell which one finished. The Results array is handed over as received, and this
                ' handler does not unpack it.
                RaiseEvent PingURLCompleted(Me, New PingURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetMethods differs from PingURL only in its SOAP action, its wrapper element name and
        ''' its result type, which is a String array instead of errorObject.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MultiSpeakMsgHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.multispeak.org/Version_3.0/GetMethods", RequestNamespace:="http://www.multispeak.org/Version_3.0", ResponseNamespace:="http://www.multispeak.org/Version_3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMethods() As String()
            ' The name passed to Invoke must equal this method's name, because Invoke uses it to
            ' find the method's SOAP attributes and parameter list.
            Dim results() As Object = Me.Invoke("GetMethods", New Object(-1) {})
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state. PingURLAsync() describes what that means for
        ''' cancelling.
        ''' </summary>
        Public Overloads Sub GetMethodsAsync()
            Me.GetMethodsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same once-only delegate setup as PingURLAsync. Its own field makes completions
        ''' raise GetMethodsCompleted and no other event.
        ''' </summary>
        Public Overloads Sub GetMethodsAsync(ByVal userState As Object)
            If (Me.GetMethodsOperationCompleted Is Nothing) Then
                Me.GetMethodsOperationCompleted = AddressOf Me.OnGetMethodsOperationCompleted
            End If
            ' The argument array must match the one in GetMethods, since both paths are serialized
            ' from the same method description.
            Me.InvokeAsync("GetMethods", New Object(-1) {}, Me.GetMethodsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Tests the hidden GetMethodsCompletedEvent field. Without a subscriber, the finished
        ''' result is discarded.
        ''' </summary>
        Private Sub OnGetMethodsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMethodsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Nothing here inspects Error or Cancelled before the event is raised. Subscribers
                ' receive failed and cancelled completions just like successful ones.
                RaiseEvent GetMethodsCompleted(Me, New GetMethodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetDomainNames has the same empty request and String array reply as GetMethods. The two
        ''' differ only in their action and element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MultiSpeakMsgHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.multispeak.org/Version_3.0/GetDomainNames", RequestNamespace:="http://www.multispeak.org/Version_3.0", ResponseNamespace:="http://www.multispeak.org/Version_3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDomainNames() As String()
            Dim results() As Object = Me.Invoke("GetDomainNames", New Object(-1) {})
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state, like the other overloads without a state.
        ''' </summary>
        Public Overloads Sub GetDomainNamesAsync()
            Me.GetDomainNamesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync below takes four values in this order: the operation name, the same empty
        ''' argument array as the synchronous form, the cached callback and the caller's state.
        ''' </summary>
        Public Overloads Sub GetDomainNamesAsync(ByVal userState As Object)
            If (Me.GetDomainNamesOperationCompleted Is Nothing) Then
                Me.GetDomainNamesOperationCompleted = AddressOf Me.OnGetDomainNamesOperationCompleted
            End If
            Me.InvokeAsync("GetDomainNames", New Object(-1) {}, Me.GetDomainNamesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same structure as the other completion handlers. Only the event field and the args class
        ''' differ.
        ''' </summary>
        Private Sub OnGetDomainNamesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDomainNamesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender and the user state let a handler match this completion to the call
                ' that started it.
                RaiseEvent GetDomainNamesCompleted(Me, New GetDomainNamesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first operation that takes an argument. In wrapped document/literal style, the
        ''' serializer names request elements after the method's parameters, so renaming domainName
        ''' here would change the element the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MultiSpeakMsgHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.multispeak.org/Version_3.0/GetDomainMembers", RequestNamespace:="http://www.multispeak.org/Version_3.0", ResponseNamespace:="http://www.multispeak.org/Version_3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDomainMembers(ByVal domainName As String) As domainMember()
            ' domainName sits in the first slot of a one-item array. The array is never empty
            ' here, even when domainName is Nothing.
            Dim results() As Object = Me.Invoke("GetDomainMembers", New Object() {domainName})
            Return CType(results(0),domainMember())
        End Function
        
        ''' <summary>
        ''' Keeps domainName first and adds Nothing as the state, matching the order of the full
        ''' overload.
        ''' </summary>
        Public Overloads Sub GetDomainMembersAsync(ByVal domainName As String)
            Me.GetDomainMembersAsync(domainName, Nothing)
        End Sub
        
        ''' <summary>
        ''' domainName is packed exactly as in the synchronous call, so both paths send the same
        ''' request body.
        ''' </summary>
        Public Overloads Sub GetDomainMembersAsync(ByVal domainName As String, ByVal userState As Object)
            If (Me.GetDomainMembersOperationCompleted Is Nothing) Then
                Me.GetDomainMembersOperationCompleted = AddressOf Me.OnGetDomainMembersOperationCompleted
            End If
            Me.InvokeAsync("GetDomainMembers", New Object() {domainName}, Me.GetDomainMembersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same check on the hidden event field as every other completion handler.
        ''' </summary>
        Private Sub OnGetDomainMembersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDomainMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results reaches GetDomainMembersCompletedEventArgs unchanged. Reading the
                ' domainMember array out of it is not done here.
                RaiseEvent GetDomainMembersCompleted(Me, New GetDomainMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first of five operations that return outageDetectionDevice arrays. Three of them
        ''' take lastReceived as their final argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MultiSpeakMsgHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.multispeak.org/Version_3.0/GetAllOutageDetectionDevices", RequestNamespace:="http://www.multispeak.org/Version_3.0", ResponseNamespace:="http://www.multispeak.org/Version_3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllOutageDetectionDevices(ByVal lastReceived As String) As outageDetectionDevice()
            ' lastReceived is sent to the service unchanged. This client does not interpret it.
            Dim results() As Object = Me.Invoke("GetAllOutageDetectionDevices", New Object() {lastReceived})
            Return CType(results(0),outageDetectionDevice())
        End Function
        
        ''' <summary>
        ''' Forwards lastReceived unchanged and adds Nothing as the state.
        ''' </summary>
        Public Overloads Sub GetAllOutageDetectionDevicesAsync(ByVal lastReceived As String)
            Me.GetAllOutageDetectionDevicesAsync(lastReceived, Nothing)
        End Sub
        
        ''' <summary>
        ''' Every call of this overload reuses the same callback field. The user state is the only
        ''' thing that tells overlapping calls apart when they complete.
        ''' </summary>
        Public Overloads Sub GetAllOutageDetectionDevicesAsync(ByVal lastReceived As String, ByVal userState As Object)
            If (Me.GetAllOutageDetectionDevicesOperationCompleted Is Nothing) Then
                Me.GetAllOutageDetectionDevicesOperationCompleted = AddressOf Me.OnGetAllOutageDetectionDevicesOperationCompleted
            End If
            ' lastReceived is packed exactly as in the synchronous call.
            Me.InvokeAsync("GetAllOutageDetectionDevices", New Object() {lastReceived}, Me.GetAllOutageDetectionDevicesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Drops the completion when no handler is attached, including any error it carries.
        ''' </summary>
        Private Sub OnGetAllOutageDetectionDevicesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllOutageDetectionDevicesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args class receives the raw Results array, and its typed contents are left
                ' unread in this handler.
                RaiseEvent GetAllOutageDetectionDevicesCompleted(Me, New GetAllOutageDetectionDevicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ByMeterNo takes one meter number and no lastReceived argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MultiSpeakMsgHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.multispeak.org/Version_3.0/GetOutageDetectionDevicesByMeterNo", RequestNamespace:="http://www.multispeak.org/Version_3.0", ResponseNamespace:="http://www.multispeak.org/Version_3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOutageDetectionDevicesByMeterNo(ByVal meterNo As String) As outageDetectionDevice()
            ' meterNo fills the only slot, so each call asks about exactly one meter number.
            Dim results() As Object = Me.Invoke("GetOutageDetectionDevicesByMeterNo", New Object() {meterNo})
            Return CType(results(0),outageDetectionDevice())
        End Function
        
        ''' <summary>
        ''' Forwards meterNo and Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetOutageDetectionDevicesByMeterNoAsync(ByVal meterNo As String)
            Me.GetOutageDetectionDevicesByMeterNoAsync(meterNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same once-only delegate creation as the other async overloads.
        ''' </summary>
        Public Overloads Sub GetOutageDetectionDevicesByMeterNoAsync(ByVal meterNo As String, ByVal userState As Object)
            If (Me.GetOutageDetectionDevicesByMeterNoOperationCompleted Is Nothing) Then
                Me.GetOutageDetectionDevicesByMeterNoOperationCompleted = AddressOf Me.OnGetOutageDetectionDevicesByMeterNoOperationCompleted
            End If
            ' Sends the same one-item argument array as the synchronous method.
            Me.InvokeAsync("GetOutageDetectionDevicesByMeterNo", New Object() {meterNo}, Me.GetOutageDetectionDevicesByMeterNoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetOutageDetectionDevicesByMeterNoCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetOutageDetectionDevicesByMeterNoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOutageDetectionDevicesByMeterNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState pass through untouched.
                RaiseEvent GetOutageDetectionDevicesByMeterNoCompleted(Me, New GetOutageDetectionDevicesByMeterNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two parameters become two child elements of the request wrapper, named oDDStatus and
        ''' lastReceived.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MultiSpeakMsgHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.multispeak.org/Version_3.0/GetOutageDetectionDevicesByStatus", RequestNamespace:="http://www.multispeak.org/Version_3.0", ResponseNamespace:="http://www.multispeak.org/Version_3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOutageDetectionDevicesByStatus(ByVal oDDStatus As outageDetectDeviceStatus, ByVal lastReceived As String) As outageDetectionDevice()
            ' The status is sent before lastReceived, matching the declared parameter order.
            Dim results() As Object = Me.Invoke("GetOutageDetectionDevicesByStatus", New Object() {oDDStatus, lastReceived})
            Return CType(results(0),outageDetectionDevice())
        End Function
        
        ''' <summary>
        ''' Forwards both arguments in declared order and adds Nothing as the state.
        ''' </summary>
        Public Overloads Sub GetOutageDetectionDevicesByStatusAsync(ByVal oDDStatus As outageDetectDeviceStatus, ByVal lastReceived As String)
            Me.GetOutageDetectionDevicesByStatusAsync(oDDStatus, lastReceived, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback field is shared by every ByStatus async call on this instance.
        ''' </summary>
        Public Overloads Sub GetOutageDetectionDevicesByStatusAsync(ByVal oDDStatus As outageDetectDeviceStatus, ByVal lastReceived As String, ByVal userState As Object)
            If (Me.GetOutageDetectionDevicesByStatusOperationCompleted Is Nothing) Then
                Me.GetOutageDetectionDevicesByStatusOperationCompleted = AddressOf Me.OnGetOutageDetectionDevicesByStatusOperationCompleted
            End If
            ' The enum value is boxed into the Object array, and the serializer writes it by its
            ' XML name, not its number.
            Me.InvokeAsync("GetOutageDetectionDevicesByStatus", New Object() {oDDStatus, lastReceived}, Me.GetOutageDetectionDevicesByStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same hidden-field test as the other handlers.
        ''' </summary>
        Private Sub OnGetOutageDetectionDevicesByStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOutageDetectionDevicesByStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion data is wrapped without any checks.
                RaiseEvent GetOutageDetectionDevicesByStatusCompleted(Me, New GetOutageDetectionDevicesByStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ByType mirrors ByStatus, with outageDetectDeviceType as its first argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MultiSpeakMsgHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.multispeak.org/Version_3.0/GetOutageDetectionDevicesByType", RequestNamespace:="http://www.multispeak.org/Version_3.0", ResponseNamespace:="http://www.multispeak.org/Version_3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOutageDetectionDevicesByType(ByVal oDDType As outageDetectDeviceType, ByVal lastReceived As String) As outageDetectionDevice()
            ' The enum comes first and lastReceived second, matching the declared parameters.
            Dim results() As Object = Me.Invoke("GetOutageDetectionDevicesByType", New Object() {oDDType, lastReceived})
            Return CType(results(0),outageDetectionDevice())
        End Function
        
        ''' <summary>
        ''' Forwards both arguments and adds Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetOutageDetectionDevicesByTypeAsync(ByVal oDDType As outageDetectDeviceType, ByVal lastReceived As String)
            Me.GetOutageDetectionDevicesByTypeAsync(oDDType, lastReceived, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the callback only on the first ByType async call.
        ''' </summary>
        Public Overloads Sub GetOutageDetectionDevicesByTypeAsync(ByVal oDDType As outageDetectDeviceType, ByVal lastReceived As String, ByVal userState As Object)
            If (Me.GetOutageDetectionDevicesByTypeOperationCompleted Is Nothing) Then
                Me.GetOutageDetectionDevicesByTypeOperationCompleted = AddressOf Me.OnGetOutageDetectionDevicesByTypeOperationCompleted
            End If
            ' Same argument order as the synchronous ByType call.
            Me.InvokeAsync("GetOutageDetectionDevicesByType", New Object() {oDDType, lastReceived}, Me.GetOutageDetectionDevicesByTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises nothing when no handler is attached.
        ''' </summary>
        Private Sub OnGetOutageDetectionDevicesByTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOutageDetectionDevicesByTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is this proxy, and the args carry the raw results.
                RaiseEvent GetOutageDetectionDevicesByTypeCompleted(Me, New GetOutageDetectionDevicesByTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other four device-list calls, GetOutagedODDevices takes no arguments. It
        ''' returns the same outageDetectionDevice array type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MultiSpeakMsgHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.multispeak.org/Version_3.0/GetOutagedODDevices", RequestNamespace:="http://www.multispeak.org/Version_3.0", ResponseNamespace:="http://www.multispeak.org/Version_3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOutagedODDevices() As outageDetectionDevice()
            Dim results() As Object = Me.Invoke("GetOutagedODDevices", New Object(-1) {})
            Return CType(results(0),outageDetectionDevice())
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetOutagedODDevicesAsync()
            Me.GetOutagedODDevicesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as the other operations.
        ''' </summary>
        Public Overloads Sub GetOutagedODDevicesAsync(ByVal userState As Object)
            If (Me.GetOutagedODDevicesOperationCompleted Is Nothing) Then
                Me.GetOutagedODDevicesOperationCompleted = AddressOf Me.OnGetOutagedODDevicesOperationCompleted
            End If
            ' The empty argument array matches the synchronous form.
            Me.InvokeAsync("GetOutagedODDevices", New Object(-1) {}, Me.GetOutagedODDevicesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion is discarded when nobody subscribed.
        ''' </summary>
        Private Sub OnGetOutagedODDevicesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOutagedODDevicesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results are forwarded unchanged to the typed args class.
                RaiseEvent GetOutagedODDevicesCompleted(Me, New GetOutagedODDevicesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' requestDate is a Date, which the serializer writes as an XML dateTime. Its Kind decides
        ''' the time-zone part, so Utc, Local and Unspecified values with the same clock reading
        ''' produce different text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MultiSpeakMsgHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.multispeak.org/Version_3.0/InitiateOutageDetectionEventRequest", RequestNamespace:="http://www.multispeak.org/Version_3.0", ResponseNamespace:="http://www.multispeak.org/Version_3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InitiateOutageDetectionEventRequest(ByVal meterNos() As String, ByVal requestDate As Date) As errorObject()
            ' meterNos goes out as a single array, so one call covers several meters. The result
            ' is a list of error objects rather than data.
            Dim results() As Object = Me.Invoke("InitiateOutageDetectionEventRequest", New Object() {meterNos, requestDate})
            Return CType(results(0),errorObject())
        End Function
        
        ''' <summary>
        ''' Forwards the meter array and the date, adding Nothing as the state.
        ''' </summary>
        Public Overloads Sub InitiateOutageDetectionEventRequestAsync(ByVal meterNos() As String, ByVal requestDate As Date)
            Me.InitiateOutageDetectionEventRequestAsync(meterNos, requestDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' This operation's completions go through their own callback field.
        ''' </summary>
        Public Overloads Sub InitiateOutageDetectionEventRequestAsync(ByVal meterNos() As String, ByVal requestDate As Date, ByVal userState As Object)
            If (Me.InitiateOutageDetectionEventRequestOperationCompleted Is Nothing) Then
                Me.InitiateOutageDetectionEventRequestOperationCompleted = AddressOf Me.OnInitiateOutageDetectionEventRequestOperationCompleted
            End If
            ' meterNos is placed in the array as one item, not spread out, so the service sees one
            ' array element followed by the date.
            Me.InvokeAsync("InitiateOutageDetectionEventRequest", New Object() {meterNos, requestDate}, Me.InitiateOutageDetectionEventRequestOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Tests the hidden event field before raising.
        ''' </summary>
        Private Sub OnInitiateOutageDetectionEventRequestOperationCompleted(ByVal arg As Object)
            If (Not (Me.InitiateOutageDetectionEventRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result inspection happens before the event is raised.
                RaiseEvent InitiateOutageDetectionEventRequestCompleted(Me, New InitiateOutageDetectionEventRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three values travel in the order object, phase, date. Their element names come from the
        ''' parameter names ObjectRef, PhaseCode and requestDate, so renaming a parameter changes
        ''' what the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MultiSpeakMsgHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.multispeak.org/Version_3.0/InitiateODEventRequestByObject", RequestNamespace:="http://www.multispeak.org/Version_3.0", ResponseNamespace:="http://www.multispeak.org/Version_3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InitiateODEventRequestByObject(ByVal ObjectRef As objectRef, ByVal PhaseCode As phaseCd, ByVal requestDate As Date) As errorObject()
            ' This call names one object and one phase. The cancel call further down takes an
            ' array of object references.
            Dim results() As Object = Me.Invoke("InitiateODEventRequestByObject", New Object() {ObjectRef, PhaseCode, requestDate})
            Return CType(results(0),errorObject())
        End Function
        
        ''' <summary>
        ''' Forwards all three arguments and adds Nothing as the user state.
        ''' </summary>
        Public Overloads Sub InitiateODEventRequestByObjectAsync(ByVal ObjectRef As objectRef, ByVal PhaseCode As phaseCd, ByVal requestDate As Date)
            Me.InitiateODEventRequestByObjectAsync(ObjectRef, PhaseCode, requestDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the callback only on the first call of this operation.
        ''' </summary>
        Public Overloads Sub InitiateODEventRequestByObjectAsync(ByVal ObjectRef As objectRef, ByVal PhaseCode As phaseCd, ByVal requestDate As Date, ByVal userState As Object)
            If (Me.InitiateODEventRequestByObjectOperationCompleted Is Nothing) Then
                Me.InitiateODEventRequestByObjectOperationCompleted = AddressOf Me.OnInitiateODEventRequestByObjectOperationCompleted
            End If
            ' Same three-item array, in the same order, as the synchronous call.
            Me.InvokeAsync("InitiateODEventRequestByObject", New Object() {ObjectRef, PhaseCode, requestDate}, Me.InitiateODEventRequestByObjectOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises nothing when no handler is attached.
        ''' </summary>
        Private Sub OnInitiateODEventRequestByObjectOperationCompleted(ByVal arg As Object)
            If (Not (Me.InitiateODEventRequestByObjectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw results and status through unchanged.
                RaiseEvent InitiateODEventRequestByObjectCompleted(Me, New InitiateODEventRequestByObjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four arguments are sent. As with the other operations, their parameter names become the
        ''' request element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MultiSpeakMsgHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.multispeak.org/Version_3.0/InitiateODMonitoringRequestByObject", RequestNamespace:="http://www.multispeak.org/Version_3.0", ResponseNamespace:="http://www.multispeak.org/Version_3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InitiateODMonitoringRequestByObject(ByVal ObjectRef As objectRef, ByVal PhaseCode As phaseCd, ByVal periodicity As Integer, ByVal requestDate As Date) As errorObject()
            ' periodicity is sent as a plain integer. No range or unit is checked here.
            Dim results() As Object = Me.Invoke("InitiateODMonitoringRequestByObject", New Object() {ObjectRef, PhaseCode, periodicity, requestDate})
            Return CType(results(0),errorObject())
        End Function
        
        ''' <summary>
        ''' Forwards all four arguments with Nothing as the state.
        ''' </summary>
        Public Overloads Sub InitiateODMonitoringRequestByObjectAsync(ByVal ObjectRef As objectRef, ByVal PhaseCode As phaseCd, ByVal periodicity As Integer, ByVal requestDate As Date)
            Me.InitiateODMonitoringRequestByObjectAsync(ObjectRef, PhaseCode, periodicity, requestDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback field is shared by every async monitoring request on this instance.
        ''' </summary>
        Public Overloads Sub InitiateODMonitoringRequestByObjectAsync(ByVal ObjectRef As objectRef, ByVal PhaseCode As phaseCd, ByVal periodicity As Integer, ByVal requestDate As Date, ByVal userState As Object)
            If (Me.InitiateODMonitoringRequestByObjectOperationCompleted Is Nothing) Then
                Me.InitiateODMonitoringRequestByObjectOperationCompleted = AddressOf Me.OnInitiateODMonitoringRequestByObjectOperationCompleted
            End If
            ' The four values keep the declared parameter order.
            Me.InvokeAsync("InitiateODMonitoringRequestByObject", New Object() {ObjectRef, PhaseCode, periodicity, requestDate}, Me.InitiateODMonitoringRequestByObjectOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Tests the hidden event field before raising.
        ''' </summary>
        Private Sub OnInitiateODMonitoringRequestByObjectOperationCompleted(ByVal arg As Object)
            If (Not (Me.InitiateODMonitoringRequestByObjectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded without being checked.
                RaiseEvent InitiateODMonitoringRequestByObjectCompleted(Me, New InitiateODMonitoringRequestByObjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes nothing and returns objectRef items, the same type that the Initiate and Cancel
        ''' operations accept.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MultiSpeakMsgHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.multispeak.org/Version_3.0/DisplayODMonitoringRequests", RequestNamespace:="http://www.multispeak.org/Version_3.0", ResponseNamespace:="http://www.multispeak.org/Version_3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DisplayODMonitoringRequests() As objectRef()
            Dim results() As Object = Me.Invoke("DisplayODMonitoringRequests", New Object(-1) {})
            Return CType(results(0),objectRef())
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub DisplayODMonitoringRequestsAsync()
            Me.DisplayODMonitoringRequestsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates this operation's callback.
        ''' </summary>
        Public Overloads Sub DisplayODMonitoringRequestsAsync(ByVal userState As Object)
            If (Me.DisplayODMonitoringRequestsOperationCompleted Is Nothing) Then
                Me.DisplayODMonitoringRequestsOperationCompleted = AddressOf Me.OnDisplayODMonitoringRequestsOperationCompleted
            End If
            ' Sends the same empty request as the synchronous form.
            Me.InvokeAsync("DisplayODMonitoringRequests", New Object(-1) {}, Me.DisplayODMonitoringRequestsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Discards the completion when no handler is attached.
        ''' </summary>
        Private Sub OnDisplayODMonitoringRequestsOperationCompleted(ByVal arg As Object)
            If (Not (Me.DisplayODMonitoringRequestsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The objectRef results stay inside the raw Results array handed to the args
                ' class.
                RaiseEvent DisplayODMonitoringRequestsCompleted(Me, New DisplayODMonitoringRequestsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The ObjectRef array travels as one element of the argument list, followed by
        ''' requestDate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MultiSpeakMsgHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.multispeak.org/Version_3.0/CancelODMonitoringRequestByObject", RequestNamespace:="http://www.multispeak.org/Version_3.0", ResponseNamespace:="http://www.multispeak.org/Version_3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelODMonitoringRequestByObject(ByVal ObjectRef() As objectRef, ByVal requestDate As Date) As errorObject()
            ' One call can cancel monitoring for several objects at once, since ObjectRef is an
            ' array here.
            Dim results() As Object = Me.Invoke("CancelODMonitoringRequestByObject", New Object() {ObjectRef, requestDate})
            Return CType(results(0),errorObject())
        End Function
        
        ''' <summary>
        ''' Forwards the array and the date with Nothing as the state.
        ''' </summary>
        Public Overloads Sub CancelODMonitoringRequestByObjectAsync(ByVal ObjectRef() As objectRef, ByVal requestDate As Date)
            Me.CancelODMonitoringRequestByObjectAsync(ObjectRef, requestDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the callback on the first cancel call.
        ''' </summary>
        Public Overloads Sub CancelODMonitoringRequestByObjectAsync(ByVal ObjectRef() As objectRef, ByVal requestDate As Date, ByVal userState As Object)
            If (Me.CancelODMonitoringRequestByObjectOperationCompleted Is Nothing) Then
                Me.CancelODMonitoringRequestByObjectOperationCompleted = AddressOf Me.OnCancelODMonitoringRequestByObjectOperationCompleted
            End If
            ' Same two-item array as the synchronous cancel.
            Me.InvokeAsync("CancelODMonitoringRequestByObject", New Object() {ObjectRef, requestDate}, Me.CancelODMonitoringRequestByObjectOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises nothing when no handler is attached.
        ''' </summary>
        Private Sub OnCancelODMonitoringRequestByObjectOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelODMonitoringRequestByObjectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion data passes through unchanged.
                RaiseEvent CancelODMonitoringRequestByObjectCompleted(Me, New CancelODMonitoringRequestByObjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here declared as a Sub. Invoke is still called, and its empty result
        ''' is ignored.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("MultiSpeakMsgHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.multispeak.org/Version_3.0/ModifyODDataForOutageDetectionDevice", RequestNamespace:="http://www.multispeak.org/Version_3.0", ResponseNamespace:="http://www.multispeak.org/Version_3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ModifyODDataForOutageDetectionDevice(ByVal oDDevice As outageDetectionDevice)
            ' The result array from Invoke is ignored because this operation returns nothing. A
            ' fault from the service surfaces as a SoapException rather than through a return
            ' value.
            Me.Invoke("ModifyODDataForOutageDetectionDevice", New Object() {oDDevice})
        End Sub
        
        ''' <summary>
        ''' Forwards the device object with Nothing as the state.
        ''' </summary>
        Public Overloads Sub ModifyODDataForOutageDetectionDeviceAsync(ByVal oDDevice As outageDetectionDevice)
            Me.ModifyODDataForOutageDetectionDeviceAsync(oDDevice, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same once-only callback creation as the other operations.
        ''' </summary>
        Public Overloads Sub ModifyODDataForOutageDetectionDeviceAsync(ByVal oDDevice As outageDetectionDevice, ByVal userState As Object)
            If (Me.ModifyODDataForOutageDetectionDeviceOperationCompleted Is Nothing) Then
                Me.ModifyODDataForOutageDetectionDeviceOperationCompleted = AddressOf Me.OnModifyODDataForOutageDetectionDeviceOperationCompleted
            End If
            ' Started like every other operation, even though its completion carries no result.
            Me.InvokeAsync("ModifyODDataForOutageDetectionDevice", New Object() {oDDevice}, Me.ModifyODDataForOutageDetectionDeviceOperationCompleted, userState)
        End Sub
        
        Private Sub OnModifyODDataForOutageDetectionDeviceOperationCompleted(ByVal arg As Object)
            If (Not (Me.ModifyODDataForOutageDetectionDeviceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' There is no return value to carry, so plain AsyncCompletedEventArgs holds only
                ' the error, the cancel flag and the user state.
                RaiseEvent ModifyODDataForOutageDetectionDeviceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call that was started with this same userState object. Calls
        ''' started through the overloads without a user state were given Nothing.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Only forwards to the base class. A caller holding a base-typed reference reaches the
            ' same base method, so both paths behave alike.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns true only when the URL's host is the name localhost, in any letter case, and its
        ''' port is 1024 or above. The path and the scheme are not examined.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty return false before any parsing is attempted.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed URL. A bad configured
            ' endpoint therefore makes the constructor fail here.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port gives the scheme's default when the URL names no port, 80 for http and 443
            ' for https, so both fail the first test. Example: localhost with port 8080 passes
            ' both tests. A numeric loopback address on port 8080 fails the second test, because
            ' only the host name is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
