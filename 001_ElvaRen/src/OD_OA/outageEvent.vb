' Represents one outage record for XML exchange: location and device strings, a status and
' priority, a chain of optional timestamps, a nested message, a list of crew identifiers and a
' planned flag. XmlSerializer does all reading and writing; the class itself does no validation
' and no ordering of the times. Every value-type member has a companion Specified property, and
' output includes that member only while the flag is True, so code that fills an instance must set
' value and flag together. Reference members are simply omitted when Nothing.
Namespace OD_OA

    ''' <summary>
    ''' The type-level attributes bind the class to the declared XML namespace and mark it
    ''' serializable; DebuggerStepThrough keeps the debugger out of the accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class outageEvent
        Inherits mspObject

        ''' <summary>
        ''' String fields need no flag: a Nothing value already makes the serializer skip the
        ''' element.
        ''' </summary>
        Private areaField As String

        Private problemLocationField As String

        Private deviceIDField As String

        Private deviceTypeField As String

        Private substationCodeField As String

        Private feederField As String

        Private actualFaultField As String

        ''' <summary>
        ''' Elements are written in the order the public properties are declared, so moving a
        ''' property changes the sequence of child elements in the output.
        ''' </summary>
        Private faultTypeField As String

        Private outageDescriptionField As String

        ''' <summary>
        ''' A new instance starts at the enum's zero member, which looks the same as a deliberate
        ''' choice unless outageStatusFieldSpecified is checked.
        ''' </summary>
        Private outageStatusField As outageStatus

        Private outageStatusFieldSpecified As Boolean

        ''' <summary>
        ''' Long spans about plus or minus 9.2 quintillion; a priority of 0 is also the default, so
        ''' only prioritySpecified shows whether 0 was actually sent.
        ''' </summary>
        Private priorityField As Long

        Private priorityFieldSpecified As Boolean

        ''' <summary>
        ''' Date fields default to the minimum Date value, so an unflagged start time reads back as
        ''' that minimum rather than as empty.
        ''' </summary>
        Private startTimeField As Date

        Private startTimeFieldSpecified As Boolean

        Private outageDefinedField As Date

        Private outageDefinedFieldSpecified As Boolean

        ''' <summary>
        ''' The firstDispatch, firstETA, firstArrival, eTOR and completed fields are independent;
        ''' nothing here requires them to occur in sequence.
        ''' </summary>
        Private firstDispatchField As Date

        Private firstDispatchFieldSpecified As Boolean

        Private firstETAField As Date

        Private firstETAFieldSpecified As Boolean

        Private firstArrivalField As Date

        Private firstArrivalFieldSpecified As Boolean

        Private eTORField As Date

        Private eTORFieldSpecified As Boolean

        Private completedField As Date

        Private completedFieldSpecified As Boolean

        ''' <summary>
        ''' Nested object serialized through the message type's own mapping; left as Nothing, no
        ''' element is written.
        ''' </summary>
        Private messageField As message

        ''' <summary>
        ''' An array of identifiers; XmlSerializer wraps it in one crewsDispatched element holding a
        ''' crewID element per entry.
        ''' </summary>
        Private crewsDispatchedField() As String

        ''' <summary>
        ''' A Boolean cannot be absent, so False here is ambiguous unless isPlannedFieldSpecified is
        ''' also read.
        ''' </summary>
        Private isPlannedField As Boolean

        Private isPlannedFieldSpecified As Boolean
        '''<remarks/>
        Public Property area() As String
            Get
                Return Me.areaField
            End Get
            Set(ByVal value As String)
                Me.areaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property problemLocation() As String
            Get
                Return Me.problemLocationField
            End Get
            Set(ByVal value As String)
                Me.problemLocationField = value
            End Set
        End Property

        '''<remarks/>
        Public Property deviceID() As String
            Get
                Return Me.deviceIDField
            End Get
            Set(ByVal value As String)
                Me.deviceIDField = value
            End Set
        End Property

        '''<remarks/>
        Public Property deviceType() As String
            Get
                Return Me.deviceTypeField
            End Get
            Set(ByVal value As String)
                Me.deviceTypeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property substationCode() As String
            Get
                Return Me.substationCodeField
            End Get
            Set(ByVal value As String)
                Me.substationCodeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property feeder() As String
            Get
                Return Me.feederField
            End Get
            Set(ByVal value As String)
                Me.feederField = value
            End Set
        End Property

        '''<remarks/>
        Public Property actualFault() As String
            Get
                Return Me.actualFaultField
            End Get
            Set(ByVal value As String)
                Me.actualFaultField = value
            End Set
        End Property

        '''<remarks/>
        Public Property faultType() As String
            Get
                Return Me.faultTypeField
            End Get
            Set(ByVal value As String)
                Me.faultTypeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property outageDescription() As String
            Get
                Return Me.outageDescriptionField
            End Get
            Set(ByVal value As String)
                Me.outageDescriptionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property outageStatus() As outageStatus
            Get
                Return Me.outageStatusField
            End Get
            Set(ByVal value As outageStatus)
                Me.outageStatusField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property outageStatusSpecified() As Boolean
            Get
                Return Me.outageStatusFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Setting this flag True without assigning outageStatus writes the enum's zero
                ' member.
                Me.outageStatusFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property priority() As Long
            Get
                Return Me.priorityField
            End Get
            Set(ByVal value As Long)
                ' Stored as given with no range check; a negative priority is written just like a
                ' positive one.
                Me.priorityField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property prioritySpecified() As Boolean
            Get
                Return Me.priorityFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.priorityFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property startTime() As Date
            Get
                Return Me.startTimeField
            End Get
            Set(ByVal value As Date)
                ' Assigning a start time does not set startTimeSpecified; a caller that forgets
                ' the flag sends the outage without it.
                Me.startTimeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property startTimeSpecified() As Boolean
            Get
                Return Me.startTimeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' After reading XML this is True only if the startTime element was present, so
                ' test it before trusting startTime.
                Me.startTimeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property outageDefined() As Date
            Get
                Return Me.outageDefinedField
            End Get
            Set(ByVal value As Date)
                Me.outageDefinedField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property outageDefinedSpecified() As Boolean
            Get
                Return Me.outageDefinedFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.outageDefinedFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property firstDispatch() As Date
            Get
                Return Me.firstDispatchField
            End Get
            Set(ByVal value As Date)
                Me.firstDispatchField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property firstDispatchSpecified() As Boolean
            Get
                Return Me.firstDispatchFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' If the value is reset to the default Date while this flag stays True, that
                ' default is written as though it were a real dispatch time.
                Me.firstDispatchFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property firstETA() As Date
            Get
                Return Me.firstETAField
            End Get
            Set(ByVal value As Date)
                Me.firstETAField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property firstETASpecified() As Boolean
            Get
                Return Me.firstETAFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.firstETAFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property firstArrival() As Date
            Get
                Return Me.firstArrivalField
            End Get
            Set(ByVal value As Date)
                Me.firstArrivalField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property firstArrivalSpecified() As Boolean
            Get
                Return Me.firstArrivalFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.firstArrivalFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ETOR() As Date
            Get
                Return Me.eTORField
            End Get
            Set(ByVal value As Date)
                ' The property ETOR is backed by eTORField; the XML element takes the property
                ' name, so renaming the property changes the name on the wire.
                Me.eTORField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ETORSpecified() As Boolean
            Get
                Return Me.eTORFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.eTORFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property completed() As Date
            Get
                Return Me.completedField
            End Get
            Set(ByVal value As Date)
                Me.completedField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property completedSpecified() As Boolean
            Get
                Return Me.completedFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.completedFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property message() As message
            Get
                Return Me.messageField
            End Get
            Set(ByVal value As message)
                ' Stores the reference as given, so the message instance is shared with whoever
                ' passed it in.
                Me.messageField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("crewID", IsNullable:=false)>
        Public Property crewsDispatched() As String()
            Get
                ' Returns the stored array itself, not a copy, so edits to its items change this
                ' outage's list.
                Return Me.crewsDispatchedField
            End Get
            Set(ByVal value() As String)
                ' A Nothing array omits the whole crewsDispatched element, while an empty array
                ' writes the wrapper with no crewID children; because IsNullable is false, no nil
                ' marker is written for Nothing entries.
                Me.crewsDispatchedField = value
            End Set
        End Property

        '''<remarks/>
        Public Property isPlanned() As Boolean
            Get
                Return Me.isPlannedField
            End Get
            Set(ByVal value As Boolean)
                ' Assigning False still needs isPlannedSpecified True to tell a receiver that the
                ' event is explicitly not planned.
                Me.isPlannedField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property isPlannedSpecified() As Boolean
            Get
                Return Me.isPlannedFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.isPlannedFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
