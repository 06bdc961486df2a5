' Plain data classes that the XmlSerializer maps to and from elements in one XML namespace,
' covering material, labor, SCADA, profile, meter-reading, outage, customer, billing, usage and
' crew-action records. Every class inherits mspObject. Each property only reads or replaces one
' private backing field, with no checks, conversions or events. An optional value-type member is
' paired with an XmlIgnore'd Boolean ...Specified property: the serializer writes the value only
' when that flag is True and sets the flag on read, so callers must set both together. Array
' members serialize as a wrapper element with one child element per entry.
Imports System.ComponentModel
Imports System.Xml.Serialization


Namespace OD_OA
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Partial Public Class materialManagementAssembly
        Inherits mspObject
        
        ''' <summary>
        ''' Identifier text for the assembly unit. It stays Nothing until assigned, and a Nothing
        ''' string is left out of the XML on write instead of being written as an empty element.
        ''' </summary>
        Private unitCodeField As String
        
        Private unDescrField As String
        
        ''' <summary>
        ''' Stored as a 32-bit Single, which keeps about seven significant digits, so large costs
        ''' lose their fractional part: 1234567.89 is held as 1234568.
        ''' </summary>
        Private unMatCostField As Single
        
        ''' <summary>
        ''' Presence flag for unMatCost. It starts False, so a stored cost of 0 and a cost that was
        ''' never supplied look the same through unMatCost; only this flag tells them apart.
        ''' </summary>
        Private unMatCostFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds the enum's zero value until assigned. Because an enum can't be Nothing,
        ''' unTypeFieldSpecified is the only sign that a real value was supplied.
        ''' </summary>
        Private unTypeField As unType
        
        Private unTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' An array of Nothing means the CPRList element is absent. A zero-length array is still
        ''' written as an empty wrapper element, so the two cases produce different XML.
        ''' </summary>
        Private cPRListField() As CPR
        
        ''' <summary>
        ''' Component arrays are held by reference and never resized here; callers replace the whole
        ''' array to change the count.
        ''' </summary>
        Private materialComponentListField() As materialComponent
        
        Private laborComponentListField() As laborComponent
        
        '''<remarks/>
        Public Property unitCode() As String
            Get
                ' Returns the stored text unchanged; there is no fallback, so readers must handle
                ' Nothing.
                Return Me.unitCodeField
            End Get
            Set
                Me.unitCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unDescr() As String
            Get
                Return Me.unDescrField
            End Get
            Set
                Me.unDescrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unMatCost() As Single
            Get
                ' Returns the stored cost whether or not unMatCostSpecified is set; when the flag
                ' is False this is the default 0 and carries no meaning.
                Return Me.unMatCostField
            End Get
            Set
                ' Assigning a cost does not raise unMatCostSpecified. A caller that wants the cost
                ' written must also set that flag to True, or the serializer drops the element.
                Me.unMatCostField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property unMatCostSpecified() As Boolean
            Get
                ' The serializer reads this flag to decide whether to emit unMatCost, and sets it
                ' to True when it finds that element while reading. XmlIgnore keeps the flag out
                ' of the XML.
                Return Me.unMatCostFieldSpecified
            End Get
            Set
                ' Setting this to False drops the cost from the next serialization without
                ' clearing the stored number.
                Me.unMatCostFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unType() As unType
            Get
                ' May return the enum's zero value even when no unType was read; check
                ' unTypeSpecified first.
                Return Me.unTypeField
            End Get
            Set
                ' Like the cost setter, this leaves unTypeSpecified untouched, so set both for the
                ' value to appear in output.
                Me.unTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property unTypeSpecified() As Boolean
            Get
                ' Becomes True during deserialization only when a unType element is present in the
                ' input.
                Return Me.unTypeFieldSpecified
            End Get
            Set
                Me.unTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property CPRList() As CPR()
            Get
                ' Returns the live array rather than a copy, so editing an entry through the
                ' result changes this object.
                Return Me.cPRListField
            End Get
            Set
                ' Keeps the caller's array reference as is. With IsNullable false on the item
                ' attribute, Nothing entries are not written as nil item elements.
                Me.cPRListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property materialComponentList() As materialComponent()
            Get
                ' Same live-array behavior as CPRList: changes through the returned reference are
                ' visible here.
                Return Me.materialComponentListField
            End Get
            Set
                ' Replacing the array is the only way to change the list's size; no copy or
                ' validation is made.
                Me.materialComponentListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property laborComponentList() As laborComponent()
            Get
                ' Nothing means no laborComponentList element was present or none was assigned.
                Return Me.laborComponentListField
            End Get
            Set
                ' The stored reference is shared with the caller, so later edits to that array
                ' show up in this object.
                Me.laborComponentListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Partial Public Class scadaPoints
        Inherits mspObject
        
        ''' <summary>
        ''' The only data in scadaPoints. The object serializes as one element whose list child
        ''' holds one item element per scadaPoint.
        ''' </summary>
        Private scadaPointListField() As scadaPoint
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property scadaPointList() As scadaPoint()
            Get
                ' Returns the shared array; Nothing when no list was supplied.
                Return Me.scadaPointListField
            End Get
            Set
                ' Entries that are Nothing are not written as nil items, because of IsNullable
                ' false on the item attribute.
                Me.scadaPointListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Partial Public Class profileObject
        Inherits mspObject
        
        ''' <summary>
        ''' Array of source entries, serialized under a sourceList wrapper with one element per
        ''' entry.
        ''' </summary>
        Private sourceListField() As source
        
        ''' <summary>
        ''' Typed as profileType, but the XmlArrayItem attribute on loadProfileList names each item
        ''' element loadProfile instead of using the type name. Input must use that element name to
        ''' be read back.
        ''' </summary>
        Private loadProfileListField() As profileType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property sourceList() As source()
            Get
                ' Returns the stored reference without copying it.
                Return Me.sourceListField
            End Get
            Set
                ' Takes the caller's array as is; a zero-length array still yields an empty
                ' wrapper element on write.
                Me.sourceListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("loadProfile", IsNullable:=false)>  _
        Public Property loadProfileList() As profileType()
            Get
                ' Each entry returned here was read from a loadProfile element inside the wrapper.
                Return Me.loadProfileListField
            End Get
            Set
                ' Renaming the item element in the attribute above would change both the XML
                ' written and the XML accepted on read.
                Me.loadProfileListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Partial Public Class meterRead
        Inherits mspObject
        
        ''' <summary>
        ''' meterNo and deviceID are independent optional strings; nothing here requires either one
        ''' or checks that they agree.
        ''' </summary>
        Private meterNoField As String
        
        Private deviceIDField As String
        
        ''' <summary>
        ''' Until it is assigned, this holds the Date type's default minimum value, which is why
        ''' readingDateSpecified is needed to mark a real reading time.
        ''' </summary>
        Private readingDateField As Date
        
        ''' <summary>
        ''' Presence flag for readingDate; False keeps the date out of the XML even if the field
        ''' holds a value.
        ''' </summary>
        Private readingDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Typed as String but serialized as xs:integer through the DataType on posKWh, so a
        ''' register value of any length fits without Long's range limit (about 9.22e18). No parsing
        ''' or format check happens here.
        ''' </summary>
        Private posKWhField As String
        
        ''' <summary>
        ''' Same integer-as-text handling as posKWh; a sign or digits are stored exactly as given.
        ''' </summary>
        Private negKWhField As String
        
        ''' <summary>
        ''' Demand in a Single, so about seven significant digits survive: 12345.678 is held as
        ''' 12345.68.
        ''' </summary>
        Private kwField As Single
        
        ''' <summary>
        ''' Presence flag for kW, needed because a Single can't be Nothing.
        ''' </summary>
        Private kwFieldSpecified As Boolean
        
        ''' <summary>
        ''' Single like kW, with its own independent flag, so either value can be sent without the
        ''' other.
        ''' </summary>
        Private kVArField As Single
        
        Private kVArFieldSpecified As Boolean
        
        ''' <summary>
        ''' Time paired with the kW value; it has its own flag, separate from readingDate.
        ''' </summary>
        Private kWDateTimeField As Date
        
        Private kWDateTimeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Enum with no Nothing state; phaseFieldSpecified marks whether a phase was supplied.
        ''' </summary>
        Private phaseField As phaseCd
        
        Private phaseFieldSpecified As Boolean
        
        ''' <summary>
        ''' Event counts are kept as integer text, so a value is only checked for format if the
        ''' serializer does so; this class does not.
        ''' </summary>
        Private momentaryOutagesField As String
        
        ''' <summary>
        ''' Integer text like momentaryOutages; an empty or Nothing value means no count was given.
        ''' </summary>
        Private momentaryEventsField As String
        
        ''' <summary>
        ''' Integer text; nothing here relates it to the momentary counts.
        ''' </summary>
        Private sustainedOutagesField As String
        
        ''' <summary>
        ''' Time-of-use readings as an array; Nothing and empty serialize differently, as for the
        ''' other lists.
        ''' </summary>
        Private tOUReadingsField() As TOUReading
        
        ''' <summary>
        ''' Additional reading values; entries are written in array order.
        ''' </summary>
        Private readingValuesField() As readingValue
        
        '''<remarks/>
        Public Property meterNo() As String
            Get
                Return Me.meterNoField
            End Get
            Set
                Me.meterNoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property deviceID() As String
            Get
                Return Me.deviceIDField
            End Get
            Set
                Me.deviceIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property readingDate() As Date
            Get
                ' Returns the minimum Date when nothing was set, so check readingDateSpecified
                ' before using it.
                Return Me.readingDateField
            End Get
            Set
                ' Does not set readingDateSpecified; assign that too when building a read to send.
                Me.readingDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property readingDateSpecified() As Boolean
            Get
                Return Me.readingDateFieldSpecified
            End Get
            Set
                ' The serializer sets this to True when it reads a readingDate element.
                Me.readingDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property posKWh() As String
            Get
                Return Me.posKWhField
            End Get
            Set
                ' No digit check on assignment; a non-numeric string is stored as is.
                Me.posKWhField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property negKWh() As String
            Get
                Return Me.negKWhField
            End Get
            Set
                Me.negKWhField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property kW() As Single
            Get
                ' Returns the stored Single even when kWSpecified is False.
                Return Me.kwField
            End Get
            Set
                ' Callers must also set kWSpecified for this value to be serialized.
                Me.kwField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kWSpecified() As Boolean
            Get
                Return Me.kwFieldSpecified
            End Get
            Set
                ' Clearing the flag suppresses kW on write but leaves the number in the field.
                Me.kwFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property kVAr() As Single
            Get
                Return Me.kVArField
            End Get
            Set
                ' The flag kVArSpecified, not this value, controls whether it is emitted.
                Me.kVArField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kVArSpecified() As Boolean
            Get
                Return Me.kVArFieldSpecified
            End Get
            Set
                Me.kVArFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property kWDateTime() As Date
            Get
                Return Me.kWDateTimeField
            End Get
            Set
                ' Independent of kW: setting a time without kW, or the reverse, is not prevented.
                Me.kWDateTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kWDateTimeSpecified() As Boolean
            Get
                Return Me.kWDateTimeFieldSpecified
            End Get
            Set
                Me.kWDateTimeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property phase() As phaseCd
            Get
                Return Me.phaseField
            End Get
            Set
                ' Set phaseSpecified as well, or the zero-valued default and a real phase can't be
                ' told apart.
                Me.phaseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property phaseSpecified() As Boolean
            Get
                Return Me.phaseFieldSpecified
            End Get
            Set
                Me.phaseFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property momentaryOutages() As String
            Get
                Return Me.momentaryOutagesField
            End Get
            Set
                ' Stored without parsing; the text is what the integer element will contain.
                Me.momentaryOutagesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property momentaryEvents() As String
            Get
                Return Me.momentaryEventsField
            End Get
            Set
                Me.momentaryEventsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property sustainedOutages() As String
            Get
                Return Me.sustainedOutagesField
            End Get
            Set
                Me.sustainedOutagesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property TOUReadings() As TOUReading()
            Get
                Return Me.tOUReadingsField
            End Get
            Set
                ' Replaces the whole TOU array by reference.
                Me.tOUReadingsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property readingValues() As readingValue()
            Get
                Return Me.readingValuesField
            End Get
            Set
                ' Held by reference; edits to the caller's array after this call show up here.
                Me.readingValuesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Partial Public Class outageDetectionEvent
        Inherits mspObject
        
        ''' <summary>
        ''' Enum with the usual Specified pairing; the default is the enum's zero value.
        ''' </summary>
        Private phaseCdField As phaseCd
        
        Private phaseCdFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to the minimum Date until assigned; eventTimeSpecified marks a real event time.
        ''' </summary>
        Private eventTimeField As Date
        
        Private eventTimeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Enum type of outage event, optional through outageEventTypeFieldSpecified.
        ''' </summary>
        Private outageEventTypeField As outageEventType
        
        Private outageEventTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Plain string with no presence flag: a Nothing value is simply omitted on write.
        ''' </summary>
        Private outageDetectDeviceIDField As String
        
        ''' <summary>
        ''' Optional enum; its flag is independent of the device ID, so either can appear alone.
        ''' </summary>
        Private outageDetectDeviceTypeField As outageDetectDeviceType
        
        Private outageDetectDeviceTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested outageLocation object, serialized as a child element holding its strings, or
        ''' omitted when Nothing.
        ''' </summary>
        Private outageLocationField As outageLocation
        
        ''' <summary>
        ''' Array of message entries under a messageList wrapper.
        ''' </summary>
        Private messageListField() As message
        
        ''' <summary>
        ''' Nested object written as one child element when not Nothing.
        ''' </summary>
        Private outageCustomerField As outageCustomer
        
        ''' <summary>
        ''' Initialized to Normal so a newly built or freshly read event has Normal priority even
        ''' when the XML has no priority element. This matches the DefaultValue on the priority
        ''' property.
        ''' </summary>
        Private priorityField As priorityType = priorityType.Normal
        
        ''' <summary>
        ''' Confidence stored as integer text; nothing here limits it to a 0–100 range.
        ''' </summary>
        Private percentConfidentField As String
        
        '''<remarks/>
        Public Property phaseCd() As phaseCd
            Get
                ' Returns the enum's zero value when no phase was read; check phaseCdSpecified.
                Return Me.phaseCdField
            End Get
            Set
                ' Does not raise phaseCdSpecified; set it as well to include the phase.
                Me.phaseCdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property phaseCdSpecified() As Boolean
            Get
                Return Me.phaseCdFieldSpecified
            End Get
            Set
                Me.phaseCdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property eventTime() As Date
            Get
                ' Meaningless when eventTimeSpecified is False, since it then holds the minimum
                ' Date.
                Return Me.eventTimeField
            End Get
            Set
                ' Assign eventTimeSpecified too, or the time is dropped on serialization.
                Me.eventTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property eventTimeSpecified() As Boolean
            Get
                Return Me.eventTimeFieldSpecified
            End Get
            Set
                Me.eventTimeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property outageEventType() As outageEventType
            Get
                Return Me.outageEventTypeField
            End Get
            Set
                Me.outageEventTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property outageEventTypeSpecified() As Boolean
            Get
                Return Me.outageEventTypeFieldSpecified
            End Get
            Set
                Me.outageEventTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property outageDetectDeviceID() As String
            Get
                Return Me.outageDetectDeviceIDField
            End Get
            Set
                ' Nothing is accepted and leads to the element being omitted.
                Me.outageDetectDeviceIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property outageDetectDeviceType() As outageDetectDeviceType
            Get
                Return Me.outageDetectDeviceTypeField
            End Get
            Set
                Me.outageDetectDeviceTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property outageDetectDeviceTypeSpecified() As Boolean
            Get
                Return Me.outageDetectDeviceTypeFieldSpecified
            End Get
            Set
                Me.outageDetectDeviceTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property outageLocation() As outageLocation
            Get
                Return Me.outageLocationField
            End Get
            Set
                ' The object is stored by reference; changing it later changes this event's
                ' location.
                Me.outageLocationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property messageList() As message()
            Get
                Return Me.messageListField
            End Get
            Set
                ' No copy is made of the incoming message array.
                Me.messageListField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property outageCustomer() As outageCustomer
            Get
                Return Me.outageCustomerField
            End Get
            Set
                Me.outageCustomerField = value
            End Set
        End Property
        
        '''<remarks/>
        <DefaultValueAttribute(priorityType.Normal)>  _
        Public Property priority() As priorityType
            Get
                ' Always returns a defined value, Normal unless changed, since the field has an
                ' initializer.
                Return Me.priorityField
            End Get
            Set
                ' With DefaultValue Normal, the serializer omits priority when it equals Normal.
                ' Setting Normal therefore writes nothing and reads back as Normal, while any
                ' other value is written out.
                Me.priorityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property percentConfident() As String
            Get
                Return Me.percentConfidentField
            End Get
            Set
                ' Stored without numeric parsing; an invalid string is not rejected here.
                Me.percentConfidentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Partial Public Class outageLocation
        Inherits mspObject
        
        ''' <summary>
        ''' The five strings are independent, none is required, and no rule here ties them together,
        ''' so any subset may be filled.
        ''' </summary>
        Private servLocField As String
        
        Private meterNoField As String
        
        ''' <summary>
        ''' Area code is held apart from phone; the class never joins or formats the two.
        ''' </summary>
        Private areaCodeField As String
        
        Private phoneField As String
        
        ''' <summary>
        ''' Plain text, so leading zeros in an account number are kept.
        ''' </summary>
        Private accountNumberField As String
        
        '''<remarks/>
        Public Property servLoc() As String
            Get
                ' Returns Nothing when no service location was given.
                Return Me.servLocField
            End Get
            Set
                ' Stored as is, with no trimming or format check.
                Me.servLocField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property meterNo() As String
            Get
                Return Me.meterNoField
            End Get
            Set
                ' This meterNo is separate from the meterNo in meterRead; nothing here links the
                ' two.
                Me.meterNoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property areaCode() As String
            Get
                Return Me.areaCodeField
            End Get
            Set
                Me.areaCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                ' No formatting or validation is applied to the phone text.
                Me.phoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Partial Public Class materialItem
        Inherits mspObject
        
        ''' <summary>
        ''' Stock number kept as text so any leading zeros survive.
        ''' </summary>
        Private stockNumberField As String
        
        Private stockDescrField As String
        
        Private itemField As String
        
        ''' <summary>
        ''' Single cost with about seven significant digits; pair with avgCostFieldSpecified.
        ''' </summary>
        Private avgCostField As Single
        
        Private avgCostFieldSpecified As Boolean
        
        ''' <summary>
        ''' Separate Single and flag, so either cost can be sent without the other.
        ''' </summary>
        Private newCostField As Single
        
        Private newCostFieldSpecified As Boolean
        
        ''' <summary>
        ''' A 64-bit whole number, so fractions can't be stored. A Double converted with CLng rounds
        ''' half to even, so 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Private laborFactorField As Long
        
        ''' <summary>
        ''' Presence flag for laborFactor, since a Long defaults to 0.
        ''' </summary>
        Private laborFactorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Free text type, unlike materialUnits, which is an enum.
        ''' </summary>
        Private materialTypeField As String
        
        ''' <summary>
        ''' Enum with a zero default; materialUnitsFieldSpecified records whether it was supplied.
        ''' </summary>
        Private materialUnitsField As materialUnits
        
        Private materialUnitsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Array of warehouse locations, each written as its own item element.
        ''' </summary>
        Private warehouseLocationListField() As warehouseLocation
        
        '''<remarks/>
        Public Property stockNumber() As String
            Get
                Return Me.stockNumberField
            End Get
            Set
                Me.stockNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property stockDescr() As String
            Get
                Return Me.stockDescrField
            End Get
            Set
                Me.stockDescrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property item() As String
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property avgCost() As Single
            Get
                ' Returns 0 when nothing was set; check avgCostSpecified first.
                Return Me.avgCostField
            End Get
            Set
                ' Does not set avgCostSpecified; assign both to have the cost written.
                Me.avgCostField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property avgCostSpecified() As Boolean
            Get
                Return Me.avgCostFieldSpecified
            End Get
            Set
                Me.avgCostFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property newCost() As Single
            Get
                Return Me.newCostField
            End Get
            Set
                Me.newCostField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property newCostSpecified() As Boolean
            Get
                Return Me.newCostFieldSpecified
            End Get
            Set
                Me.newCostFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property laborFactor() As Long
            Get
                Return Me.laborFactorField
            End Get
            Set
                ' Accepts any Long, including negatives; no range is enforced.
                Me.laborFactorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property laborFactorSpecified() As Boolean
            Get
                Return Me.laborFactorFieldSpecified
            End Get
            Set
                Me.laborFactorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property materialType() As String
            Get
                Return Me.materialTypeField
            End Get
            Set
                Me.materialTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property materialUnits() As materialUnits
            Get
                Return Me.materialUnitsField
            End Get
            Set
                ' Pair with materialUnitsSpecified, or the unit is left out of the XML.
                Me.materialUnitsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property materialUnitsSpecified() As Boolean
            Get
                Return Me.materialUnitsFieldSpecified
            End Get
            Set
                Me.materialUnitsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property warehouseLocationList() As warehouseLocation()
            Get
                Return Me.warehouseLocationListField
            End Get
            Set
                ' Stores the caller's array reference directly.
                Me.warehouseLocationListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Partial Public Class laborCategory
        Inherits mspObject
        
        ''' <summary>
        ''' Description is the only reference-type member; the three costs below are value types
        ''' with flags.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' Each of the three costs has its own flag, so any one can be written without the others.
        ''' </summary>
        Private installCostField As Single
        
        Private installCostFieldSpecified As Boolean
        
        ''' <summary>
        ''' Single precision, as for installCost.
        ''' </summary>
        Private retireCostField As Single
        
        Private retireCostFieldSpecified As Boolean
        
        ''' <summary>
        ''' Independent of install and retire cost; set salvageCostFieldSpecified to include it.
        ''' </summary>
        Private salvageCostField As Single
        
        Private salvageCostFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property installCost() As Single
            Get
                ' Returns 0 when no install cost was set or read.
                Return Me.installCostField
            End Get
            Set
                ' The setter leaves installCostSpecified unchanged.
                Me.installCostField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property installCostSpecified() As Boolean
            Get
                Return Me.installCostFieldSpecified
            End Get
            Set
                Me.installCostFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property retireCost() As Single
            Get
                Return Me.retireCostField
            End Get
            Set
                ' Set retireCostSpecified as well for this to be serialized.
                Me.retireCostField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property retireCostSpecified() As Boolean
            Get
                Return Me.retireCostFieldSpecified
            End Get
            Set
                Me.retireCostFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property salvageCost() As Single
            Get
                Return Me.salvageCostField
            End Get
            Set
                ' A value assigned here stays out of the XML until salvageCostSpecified is True.
                Me.salvageCostField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property salvageCostSpecified() As Boolean
            Get
                Return Me.salvageCostFieldSpecified
            End Get
            Set
                Me.salvageCostFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Partial Public Class readingObject
        Inherits mspObject
        
        ''' <summary>
        ''' Same shape as profileObject's sourceList: source entries under a wrapper element.
        ''' </summary>
        Private sourceListField() As source
        
        ''' <summary>
        ''' Meter readings, one item element per array entry, written in order.
        ''' </summary>
        Private readingListField() As meterReading
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property sourceList() As source()
            Get
                Return Me.sourceListField
            End Get
            Set
                Me.sourceListField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property readingList() As meterReading()
            Get
                ' Returns the live array without copying it.
                Return Me.readingListField
            End Get
            Set
                ' Nothing entries are not written as nil items, because IsNullable is false.
                Me.readingListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Partial Public Class customer
        Inherits mspObject
        
        ''' <summary>
        ''' Every customer member is a String, so the class has no Specified flags: a field is
        ''' present when it is not Nothing.
        ''' </summary>
        Private lastNameField As String
        
        Private firstNameField As String
        
        ''' <summary>
        ''' Middle name as a separate string; no name field is combined with another here.
        ''' </summary>
        Private mNameField As String
        
        Private dBANameField As String
        
        ''' <summary>
        ''' Home and day contacts each split the area code from the number, and the two halves are
        ''' never joined here.
        ''' </summary>
        Private homeAcField As String
        
        Private homePhoneField As String
        
        Private dayAcField As String
        
        Private dayPhoneField As String
        
        ''' <summary>
        ''' Two address lines are kept separately; a Nothing second line is simply omitted.
        ''' </summary>
        Private billAddr1Field As String
        
        Private billAddr2Field As String
        
        Private billCityField As String
        
        Private billStateField As String
        
        ''' <summary>
        ''' Kept as text, which preserves leading zeros in a postal code that a numeric type would
        ''' drop.
        ''' </summary>
        Private billZipField As String
        
        '''<remarks/>
        Public Property lastName() As String
            Get
                ' Returns Nothing when the element was absent.
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property firstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property mName() As String
            Get
                Return Me.mNameField
            End Get
            Set
                Me.mNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property dBAName() As String
            Get
                Return Me.dBANameField
            End Get
            Set
                ' Stored as is, with no trimming.
                Me.dBANameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property homeAc() As String
            Get
                Return Me.homeAcField
            End Get
            Set
                Me.homeAcField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property homePhone() As String
            Get
                Return Me.homePhoneField
            End Get
            Set
                Me.homePhoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property dayAc() As String
            Get
                Return Me.dayAcField
            End Get
            Set
                Me.dayAcField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property dayPhone() As String
            Get
                Return Me.dayPhoneField
            End Get
            Set
                Me.dayPhoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billAddr1() As String
            Get
                Return Me.billAddr1Field
            End Get
            Set
                Me.billAddr1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billAddr2() As String
            Get
                Return Me.billAddr2Field
            End Get
            Set
                Me.billAddr2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billCity() As String
            Get
                Return Me.billCityField
            End Get
            Set
                Me.billCityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billState() As String
            Get
                Return Me.billStateField
            End Get
            Set
                Me.billStateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property billZip() As String
            Get
                Return Me.billZipField
            End Get
            Set
                ' No format check; any string is accepted.
                Me.billZipField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Partial Public Class billingAccountLoad
        Inherits mspObject
        
        ''' <summary>
        ''' Plain text account key with no flag; Nothing omits it.
        ''' </summary>
        Private accountNumberField As String
        
        ''' <summary>
        ''' Nested eaLoc object written as a child element when not Nothing.
        ''' </summary>
        Private eaLocField As eaLoc
        
        Private substationField As String
        
        Private feederField As String
        
        ''' <summary>
        ''' Enum phase with the usual Specified pairing.
        ''' </summary>
        Private phaseCdField As phaseCd
        
        Private phaseCdFieldSpecified As Boolean
        
        ''' <summary>
        ''' Energy use as a Single (about seven digits), while demand below is a whole-number Long.
        ''' </summary>
        Private kwhUseField As Single
        
        Private kwhUseFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long, so fractional demand can't be stored: 12.6 converted with CLng becomes 13.
        ''' </summary>
        Private demandField As Long
        
        Private demandFieldSpecified As Boolean
        
        ''' <summary>
        ''' Single with its own flag, so it can be sent without kwhUse or demand.
        ''' </summary>
        Private hpField As Single
        
        Private hpFieldSpecified As Boolean
        
        ''' <summary>
        ''' Whole-number Long like demand.
        ''' </summary>
        Private kvarDemandField As Long
        
        Private kvarDemandFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long, so only whole numbers are held.
        ''' </summary>
        Private stLiteKwhField As Long
        
        Private stLiteKwhFieldSpecified As Boolean
        
        ''' <summary>
        ''' Strings below have no flags; presence means not Nothing.
        ''' </summary>
        Private meterNoField As String
        
        Private servTypeField As String
        
        Private revenueClassField As String
        
        ''' <summary>
        ''' The energy adjustment is a Single while kwAdj is a Long, so their precision differs.
        ''' </summary>
        Private kwhAdjField As Single
        
        Private kwhAdjFieldSpecified As Boolean
        
        ''' <summary>
        ''' Whole-number adjustment; fractions are lost on conversion to Long.
        ''' </summary>
        Private kwAdjField As Long
        
        Private kwAdjFieldSpecified As Boolean
        
        ''' <summary>
        ''' Whole-number Long with its own presence flag.
        ''' </summary>
        Private xfmrKvaField As Long
        
        Private xfmrKvaFieldSpecified As Boolean
        
        Private gLCodeField As String
        
        Private zoneField As String
        
        ''' <summary>
        ''' PointType object stored by reference; Nothing omits the map location.
        ''' </summary>
        Private mapLocationField As PointType
        
        ''' <summary>
        ''' Free text with no link checked against mapLocation.
        ''' </summary>
        Private gridLocationField As String
        
        '''<remarks/>
        Public Property accountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property eaLoc() As eaLoc
            Get
                Return Me.eaLocField
            End Get
            Set
                Me.eaLocField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property substation() As String
            Get
                Return Me.substationField
            End Get
            Set
                Me.substationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property feeder() As String
            Get
                Return Me.feederField
            End Get
            Set
                Me.feederField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property phaseCd() As phaseCd
            Get
                ' Returns the enum's zero value when no phase was supplied.
                Return Me.phaseCdField
            End Get
            Set
                Me.phaseCdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property phaseCdSpecified() As Boolean
            Get
                Return Me.phaseCdFieldSpecified
            End Get
            Set
                Me.phaseCdFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property kwhUse() As Single
            Get
                Return Me.kwhUseField
            End Get
            Set
                ' Set kwhUseSpecified too, or this usage is not serialized.
                Me.kwhUseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kwhUseSpecified() As Boolean
            Get
                Return Me.kwhUseFieldSpecified
            End Get
            Set
                Me.kwhUseFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property demand() As Long
            Get
                Return Me.demandField
            End Get
            Set
                ' Assigning a value does not raise demandSpecified.
                Me.demandField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property demandSpecified() As Boolean
            Get
                Return Me.demandFieldSpecified
            End Get
            Set
                Me.demandFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property hp() As Single
            Get
                Return Me.hpField
            End Get
            Set
                ' Stored without range checks; negative values are accepted.
                Me.hpField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hpSpecified() As Boolean
            Get
                Return Me.hpFieldSpecified
            End Get
            Set
                Me.hpFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property kvarDemand() As Long
            Get
                Return Me.kvarDemandField
            End Get
            Set
                ' Pair with kvarDemandSpecified for output.
                Me.kvarDemandField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kvarDemandSpecified() As Boolean
            Get
                Return Me.kvarDemandFieldSpecified
            End Get
            Set
                Me.kvarDemandFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property stLiteKwh() As Long
            Get
                Return Me.stLiteKwhField
            End Get
            Set
                ' Pair with stLiteKwhSpecified for output.
                Me.stLiteKwhField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property stLiteKwhSpecified() As Boolean
            Get
                Return Me.stLiteKwhFieldSpecified
            End Get
            Set
                Me.stLiteKwhFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property meterNo() As String
            Get
                Return Me.meterNoField
            End Get
            Set
                Me.meterNoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property servType() As String
            Get
                Return Me.servTypeField
            End Get
            Set
                Me.servTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property revenueClass() As String
            Get
                Return Me.revenueClassField
            End Get
            Set
                Me.revenueClassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property kwhAdj() As Single
            Get
                Return Me.kwhAdjField
            End Get
            Set
                ' Negative adjustments are accepted; nothing restricts the sign.
                Me.kwhAdjField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kwhAdjSpecified() As Boolean
            Get
                Return Me.kwhAdjFieldSpecified
            End Get
            Set
                Me.kwhAdjFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property kwAdj() As Long
            Get
                Return Me.kwAdjField
            End Get
            Set
                ' Pair with kwAdjSpecified for output.
                Me.kwAdjField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kwAdjSpecified() As Boolean
            Get
                Return Me.kwAdjFieldSpecified
            End Get
            Set
                Me.kwAdjFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property xfmrKva() As Long
            Get
                Return Me.xfmrKvaField
            End Get
            Set
                ' Pair with xfmrKvaSpecified for output.
                Me.xfmrKvaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property xfmrKvaSpecified() As Boolean
            Get
                Return Me.xfmrKvaFieldSpecified
            End Get
            Set
                Me.xfmrKvaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property gLCode() As String
            Get
                Return Me.gLCodeField
            End Get
            Set
                Me.gLCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property zone() As String
            Get
                Return Me.zoneField
            End Get
            Set
                Me.zoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property mapLocation() As PointType
            Get
                Return Me.mapLocationField
            End Get
            Set
                ' Stores the PointType reference without copying it.
                Me.mapLocationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property gridLocation() As String
            Get
                Return Me.gridLocationField
            End Get
            Set
                Me.gridLocationField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Partial Public Class scadaStatus
        Inherits mspObject
        
        ''' <summary>
        ''' Quality enum with the usual Specified pairing.
        ''' </summary>
        Private qualityField As qualityDescription
        
        Private qualityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Status enum; its flag is separate from quality's, so either can be sent alone.
        ''' </summary>
        Private statusField As statusIdentifier
        
        Private statusFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long counter that the code neither increments nor checks; it is stored as given.
        ''' </summary>
        Private changeCounterField As Long
        
        Private changeCounterFieldSpecified As Boolean
        
        ''' <summary>
        ''' Starts at the minimum Date; timeStampFieldSpecified marks a real time.
        ''' </summary>
        Private timeStampField As Date
        
        Private timeStampFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property quality() As qualityDescription
            Get
                Return Me.qualityField
            End Get
            Set
                ' Set qualitySpecified as well, or the quality is dropped.
                Me.qualityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property qualitySpecified() As Boolean
            Get
                Return Me.qualityFieldSpecified
            End Get
            Set
                Me.qualityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As statusIdentifier
            Get
                Return Me.statusField
            End Get
            Set
                ' Set statusSpecified as well, or the status is dropped.
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property statusSpecified() As Boolean
            Get
                Return Me.statusFieldSpecified
            End Get
            Set
                Me.statusFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property changeCounter() As Long
            Get
                Return Me.changeCounterField
            End Get
            Set
                ' Any Long value is accepted, including negatives.
                Me.changeCounterField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property changeCounterSpecified() As Boolean
            Get
                Return Me.changeCounterFieldSpecified
            End Get
            Set
                Me.changeCounterFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timeStamp() As Date
            Get
                Return Me.timeStampField
            End Get
            Set
                ' Set timeStampSpecified too for this time to be written.
                Me.timeStampField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property timeStampSpecified() As Boolean
            Get
                Return Me.timeStampFieldSpecified
            End Get
            Set
                Me.timeStampFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Partial Public Class usage
        Inherits mspObject
        
        ''' <summary>
        ''' The identifying strings are all optional and unrelated by any rule here.
        ''' </summary>
        Private servLocField As String
        
        Private custIDField As String
        
        Private gridLocationField As String
        
        Private accountNumberField As String
        
        ''' <summary>
        ''' A String like the other identifiers, with no Specified flag.
        ''' </summary>
        Private meterIDField As String
        
        ''' <summary>
        ''' Array of usageInstance entries, written in array order.
        ''' </summary>
        Private usageListField() As usageInstance
        
        '''<remarks/>
        Public Property servLoc() As String
            Get
                Return Me.servLocField
            End Get
            Set
                Me.servLocField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property custID() As String
            Get
                Return Me.custIDField
            End Get
            Set
                Me.custIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property gridLocation() As String
            Get
                Return Me.gridLocationField
            End Get
            Set
                Me.gridLocationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property meterID() As String
            Get
                Return Me.meterIDField
            End Get
            Set
                Me.meterIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property usageList() As usageInstance()
            Get
                ' Returns the live array, so callers share it with this object.
                Return Me.usageListField
            End Get
            Set
                ' No copy is taken of the assigned array.
                Me.usageListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Partial Public Class crewActionEvent
        Inherits mspObject
        
        ''' <summary>
        ''' Refers to an outage event only by ID text; nothing here looks it up or checks it.
        ''' </summary>
        Private outageEventIDField As String
        
        ''' <summary>
        ''' The requested and assigned crew IDs are independent strings; they may match, differ or
        ''' be Nothing.
        ''' </summary>
        Private requestedCrewIDField As String
        
        Private assignedCrewIDField As String
        
        ''' <summary>
        ''' Enum action with a zero default; crewActionFieldSpecified marks a supplied action.
        ''' </summary>
        Private crewActionField As crewAction
        
        Private crewActionFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property outageEventID() As String
            Get
                Return Me.outageEventIDField
            End Get
            Set
                ' Stored as is, with no existence check.
                Me.outageEventIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property requestedCrewID() As String
            Get
                Return Me.requestedCrewIDField
            End Get
            Set
                Me.requestedCrewIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property assignedCrewID() As String
            Get
                Return Me.assignedCrewIDField
            End Get
            Set
                Me.assignedCrewIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property crewAction() As crewAction
            Get
                Return Me.crewActionField
            End Get
            Set
                ' Does not raise crewActionSpecified; set both for the action to be serialized.
                Me.crewActionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property crewActionSpecified() As Boolean
            Get
                Return Me.crewActionFieldSpecified
            End Get
            Set
                ' The serializer sets this to True when a crewAction element is read.
                Me.crewActionFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
