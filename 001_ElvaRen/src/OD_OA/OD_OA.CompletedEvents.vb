Option Strict On
Option Explicit On

Namespace OD_OA

    ' Completion events of the OD_OA proxy's *Async methods: one delegate per operation and, for
    ' each operation with a return value, its event arguments (PingURL's and GetMethods' are in
    ' Reference.vb). ModifyODDataForOutageDetectionDevice returns nothing and uses the plain
    ' System.ComponentModel.AsyncCompletedEventArgs.

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub PingURLCompletedEventHandler(ByVal sender As Object, ByVal e As PingURLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetMethodsCompletedEventHandler(ByVal sender As Object, ByVal e As GetMethodsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetDomainNamesCompletedEventHandler(ByVal sender As Object, ByVal e As GetDomainNamesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetDomainMembersCompletedEventHandler(ByVal sender As Object, ByVal e As GetDomainMembersCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllOutageDetectionDevicesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllOutageDetectionDevicesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetOutageDetectionDevicesByMeterNoCompletedEventHandler(ByVal sender As Object, ByVal e As GetOutageDetectionDevicesByMeterNoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetOutageDetectionDevicesByStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetOutageDetectionDevicesByStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetOutageDetectionDevicesByTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetOutageDetectionDevicesByTypeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetOutagedODDevicesCompletedEventHandler(ByVal sender As Object, ByVal e As GetOutagedODDevicesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub InitiateOutageDetectionEventRequestCompletedEventHandler(ByVal sender As Object, ByVal e As InitiateOutageDetectionEventRequestCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub InitiateODEventRequestByObjectCompletedEventHandler(ByVal sender As Object, ByVal e As InitiateODEventRequestByObjectCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub InitiateODMonitoringRequestByObjectCompletedEventHandler(ByVal sender As Object, ByVal e As InitiateODMonitoringRequestByObjectCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DisplayODMonitoringRequestsCompletedEventHandler(ByVal sender As Object, ByVal e As DisplayODMonitoringRequestsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CancelODMonitoringRequestByObjectCompletedEventHandler(ByVal sender As Object, ByVal e As CancelODMonitoringRequestByObjectCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ModifyODDataForOutageDetectionDeviceCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDomainNamesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array handed in by the creator exactly as received, with no copy and no length
        ''' check. Result reads only slot 0, so any further elements are never reached through this
        ''' class.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly can build these arguments.
        ''' Handlers get them ready-made and cannot construct their own for testing without going
        ''' through that code.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the exception, the cancelled flag and the user state, and
            ' exposes them as Error, Cancelled and UserState. A handler can use UserState to tell
            ' apart several GetDomainNamesAsync calls that are running at once.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' This check must come before the array is read. If the call failed, Result throws
                ' a TargetInvocationException whose InnerException is Error. If the call was
                ' cancelled, it throws an InvalidOperationException. A handler that must not throw
                ' should test Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Option Strict needs this explicit CType from Object. If slot 0 is Nothing,
                ' Result returns Nothing rather than an empty array. If slot 0 holds anything
                ' other than a String array, Result throws an InvalidCastException.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDomainMembersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the other completion arguments: one object array, and this class reads
        ''' only its first slot.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Every argument is passed straight through. The class has no state of its own beyond the
        ''' results reference.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As domainMember()
            Get
                ' Result is a property, so this check runs again on every read. A failed call
                ' throws each time Result is touched, not just the first time.
                Me.RaiseExceptionIfNecessary
                ' Each read returns the same array instance from slot 0. If a handler changes a
                ' domainMember in it, every later reader and every other subscriber to the same
                ' completion sees that change.
                Return CType(Me.results(0),domainMember())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllOutageDetectionDevicesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The four device queries below share this pattern. The field stores the reference, and
        ''' only Result's cast decides what type the handler sees.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' If cancelled is True, Result throws even when exception is Nothing. A cancelled call
        ''' therefore never exposes a device list, even a partial one.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As outageDetectionDevice()
            Get
                ' Until this check passes, slot 0 is never inspected. A results array that is
                ' Nothing or empty cannot cause an index error on a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' The cast is exact: slot 0 must hold an outageDetectionDevice array, and an array
                ' of a different element type fails here with an InvalidCastException.
                Return CType(Me.results(0),outageDetectionDevice())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOutageDetectionDevicesByMeterNoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the completion results of the by-meter-number query. The class is identical in
        ''' form to the all-devices arguments, and only the event that carries it differs.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Because the type is distinct, a handler for GetOutageDetectionDevicesByMeterNoCompleted
        ''' cannot be attached to the event of a different query.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As outageDetectionDevice()
            Get
                ' A handler that reads Result while Error is set gets an exception inside the
                ' handler itself. That exception is not caught by this class.
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot comes through as Nothing. Callers that loop over the result
                ' should guard against Nothing before For Each.
                Return CType(Me.results(0),outageDetectionDevice())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOutageDetectionDevicesByStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the status query's results. No filtering by status takes place here; whatever
        ''' array sits in slot 0 is what Result returns.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Arguments flow one way: this constructor copies nothing out, and Result is the only
        ''' reader of the stored array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As outageDetectionDevice()
            Get
                ' Calling Result both checks the outcome and fetches the value. There is no
                ' separate accessor that skips the check.
                Me.RaiseExceptionIfNecessary
                ' The cast needs slot 0 to hold an outageDetectionDevice array, or Nothing. Any
                ' other content raises an InvalidCastException at the handler's read.
                Return CType(Me.results(0),outageDetectionDevice())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOutageDetectionDevicesByTypeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The type query's completion data, kept in the same single-array form.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The userState given here is the one the base returns as UserState. Handlers match it
        ''' against the state passed to the Async call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As outageDetectionDevice()
            Get
                ' Error and Cancelled are set once, in the constructor. The outcome of this check
                ' is therefore fixed for the life of the object.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored reference directly, with no defensive copy.
                Return CType(Me.results(0),outageDetectionDevice())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOutagedODDevicesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of GetOutagedODDevices. Like the other device queries, slot 0 holds the device
        ''' array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Exception and cancelled are stored by the base before the results field is set. Both are
        ''' in place by the time any handler can run.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As outageDetectionDevice()
            Get
                ' The guard means a handler sees devices only from a call that neither failed nor
                ' was cancelled.
                Me.RaiseExceptionIfNecessary
                ' An empty array and Nothing both pass this cast unchanged. Code that counts
                ' devices must handle both.
                Return CType(Me.results(0),outageDetectionDevice())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InitiateOutageDetectionEventRequestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' From here on, the Initiate, Display and Cancel operations use this same storage. Only
        ''' the Result type changes.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The signature matches every other completion argument here, so the same creating code
        ''' can build each of them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As errorObject()
            Get
                ' A failed call throws at this point, before any errorObject entries could be
                ' read. Transport or server failures reach the handler as exceptions, not as
                ' entries in the array.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 must hold an errorObject array. An empty array and Nothing are distinct
                ' results, and both pass through unchanged.
                Return CType(Me.results(0),errorObject())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InitiateODEventRequestByObjectCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Completion data of InitiateODEventRequestByObject, stored exactly like that of
        ''' InitiateOutageDetectionEventRequest.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As errorObject()
            Get
                ' Reading Result inside a handler without checking Error first can throw out of
                ' the handler.
                Me.RaiseExceptionIfNecessary
                ' Cast from Object to an errorObject array, the same result type the other
                ' Initiate operation uses.
                Return CType(Me.results(0),errorObject())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InitiateODMonitoringRequestByObjectCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the monitoring request's results until the handler reads them.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As errorObject()
            Get
                ' The check runs on each read, so code that re-reads Result after a cancelled call
                ' throws again.
                Me.RaiseExceptionIfNecessary
                ' Each read returns the same errorObject array reference that slot 0 holds.
                Return CType(Me.results(0),errorObject())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DisplayODMonitoringRequestsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only DisplayODMonitoringRequests returns objectRef entries. The storage is otherwise
        ''' identical.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As objectRef()
            Get
                ' Failure and cancellation surface here, as they do for every other Result in this
                ' file.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 must hold an objectRef array. Anything else fails the cast with an
                ' InvalidCastException.
                Return CType(Me.results(0),objectRef())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelODMonitoringRequestByObjectCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the cancel call's results, in the same form as the Initiate operations.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As errorObject()
            Get
                ' A cancelled async call throws here with InvalidOperationException. This is
                ' separate from whatever the service reports in its errorObject array.
                Me.RaiseExceptionIfNecessary
                ' Returns slot 0 as an errorObject array, the same result type the Initiate
                ' operations use.
                Return CType(Me.results(0),errorObject())
            End Get
        End Property
    End Class
    
End Namespace
