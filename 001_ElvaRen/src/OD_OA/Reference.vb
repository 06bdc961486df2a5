' Holds data classes that XmlSerializer turns into, and reads back from, elements of the
' Version_3.0 XML namespace for SOAP service calls, plus two completion argument types for
' asynchronous calls. Each data class keeps its state in private fields behind properties that
' pass values straight through, and the serialization attributes on those properties decide
' element names, XML attributes, array wrapping and which optional values get written. Value-typed
' members come with a Boolean ...Specified companion that the serializer checks before writing and
' sets when reading, so a caller must set both the value and its flag. The two EventArgs classes
' keep an object array of results and return its first entry only after checking for an error or
' cancellation.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OD_OA
    
    ''' <summary>
    ''' Pairs one device identifier and its description with the meters affected by that device, and
    ''' inherits mspObject for whatever members that base adds to the serialized form. XmlType puts
    ''' the type's elements in the Version_3.0 namespace, Serializable also allows runtime formatter
    ''' serialization of the private fields, and DebuggerStepThrough makes the debugger skip over
    ''' these simple accessors. Every member here is a reference type, so no ...Specified flags are
    ''' needed: Nothing alone marks a value as absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class customersAttachedToDevice
        Inherits mspObject
        
        ''' <summary>
        ''' Backing store for deviceID. XmlSerializer leaves out null reference members by default,
        ''' so while this is Nothing no deviceID element is written, and a missing element on read
        ''' leaves it Nothing.
        ''' </summary>
        Private deviceIDField As String
        
        ''' <summary>
        ''' Same rule as deviceIDField: Nothing means no deviceDescription element, while an empty
        ''' string still writes an empty element, so the two are told apart on the wire.
        ''' </summary>
        Private deviceDescriptionField As String
        
        ''' <summary>
        ''' The array holding the affected meters. Because the property carries XmlArrayItem, it is
        ''' written as a wrapper element with one child per entry; Nothing drops the wrapper
        ''' entirely, while a zero-length array writes an empty wrapper.
        ''' </summary>
        Private affectedMetersField() As affectedMeter
        
        '''<remarks/>
        Public Property deviceID() As String
            Get
                ' Returns the stored reference unchanged, with no trimming or checks; any string,
                ' including empty, comes back exactly as set or as read from XML.
                Return Me.deviceIDField
            End Get
            Set
                ' Stores the value as given. No check is made against the description or the meter
                ' list, so these members can be filled in any order.
                Me.deviceIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property deviceDescription() As String
            Get
                ' Plain read of the stored description, Nothing when the element was missing from
                ' the XML that was read.
                Return Me.deviceDescriptionField
            End Get
            Set
                ' Overwrites the description with no length or content check, so the XML shows
                ' whatever text was last assigned here.
                Me.deviceDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property affectedMeters() As affectedMeter()
            Get
                ' Hands back the same array instance this object holds, not a copy, so writing
                ' into an element of the returned array changes what is serialized later.
                ' IsNullable:=false on the item attribute means a Nothing entry is not written as
                ' an xsi:nil element.
                Return Me.affectedMetersField
            End Get
            Set
                ' Keeps the caller's array reference as is; later changes the caller makes to that
                ' array show up in this object, and assigning Nothing removes the whole wrapper
                ' element from the output.
                Me.affectedMetersField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class customersAffectedByOutage
        Inherits mspObject
        
        ''' <summary>
        ''' Keys a list of affected meters on an outage event identifier instead of a device. It has
        ''' the same array handling as customersAttachedToDevice, and its identifier is plain text
        ''' with no format check.
        ''' </summary>
        Private outageEventIDField As String
        
        ''' <summary>
        ''' Affected meters for the outage. Nothing omits the affectedMeters wrapper, while an empty
        ''' array writes it with no children; code that reads this must handle both cases.
        ''' </summary>
        Private affectedMetersField() As affectedMeter
        
        '''<remarks/>
        Public Property outageEventID() As String
            Get
                ' Returns the stored outage identifier, Nothing if the element was absent.
                Return Me.outageEventIDField
            End Get
            Set
                ' Assigns the identifier with no check; it is written as an element with the same
                ' name as the property.
                Me.outageEventIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property affectedMeters() As affectedMeter()
            Get
                ' Returns the live array reference. Callers that iterate it should expect Nothing
                ' when the XML had no affectedMeters element.
                Return Me.affectedMetersField
            End Get
            Set
                ' Stores the caller's array without copying, so the caller and this object share
                ' the same entries.
                Me.affectedMetersField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class workTicket
        Inherits mspObject
        
        ''' <summary>
        ''' A work ticket made of many optional columns. String members use Nothing for absence,
        ''' while every Long, Single and Date member has a paired ...Specified Boolean. For example,
        ''' setting priority = 3 while prioritySpecified stays False writes no priority element at
        ''' all, and only after prioritySpecified = True does the element appear with the value 3.
        ''' </summary>
        Private woNumberField As String
        
        Private jobNumberField As String
        
        Private descriptionField As String
        
        Private statusCodeField As String
        
        Private locationField As String
        
        Private countyField As String
        
        Private taxDistField As String
        
        Private franchiseDistField As String
        
        Private schoolDistField As String
        
        Private districtField As String
        
        ''' <summary>
        ''' Single value for systemVolts. Its default of 0 cannot show that nothing was sent, which
        ''' is why systemVoltsFieldSpecified is kept alongside it.
        ''' </summary>
        Private systemVoltsField As Single
        
        ''' <summary>
        ''' Starts as False, so systemVolts is left out of the XML until a caller sets
        ''' systemVoltsSpecified. On read, the serializer sets it to True only when a systemVolts
        ''' element is present.
        ''' </summary>
        Private systemVoltsFieldSpecified As Boolean
        
        Private woTypeField As String
        
        Private cd740cField As String
        
        Private ext740cField As String
        
        Private loanNoField As String
        
        Private cwpYrField As String
        
        Private cwpCdField As String
        
        ''' <summary>
        ''' Long members like this one default to 0. After deserialization, a 0 here together with a
        ''' False budgetPurFieldSpecified means the element was missing, not that a zero was sent.
        ''' </summary>
        Private budgetPurField As Long
        
        Private budgetPurFieldSpecified As Boolean
        
        Private acNoField As Long
        
        Private acNoFieldSpecified As Boolean
        
        Private budgetCodeField As Long
        
        Private budgetCodeFieldSpecified As Boolean
        
        Private actCodeField As String
        
        Private deptCodeField As Long
        
        Private deptCodeFieldSpecified As Boolean
        
        Private wrhsCodeField As Long
        
        Private wrhsCodeFieldSpecified As Boolean
        
        Private grpCodeField As Long
        
        Private grpCodeFieldSpecified As Boolean
        
        Private crewCodeField As String
        
        ''' <summary>
        ''' Date members default to Date.MinValue. startDateFieldSpecified is what tells a missing
        ''' start date apart from one that really holds that minimum value.
        ''' </summary>
        Private startDateField As Date
        
        Private startDateFieldSpecified As Boolean
        
        Private clsDateField As Date
        
        Private clsDateFieldSpecified As Boolean
        
        Private estDateField As Date
        
        Private estDateFieldSpecified As Boolean
        
        Private contCodeField As String
        
        Private priorityField As Long
        
        Private priorityFieldSpecified As Boolean
        
        ''' <summary>
        ''' Single duration with its own flag below. No unit or range is enforced here, and negative
        ''' values are stored and written as given.
        ''' </summary>
        Private durationField As Single
        
        Private durationFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property woNumber() As String
            Get
                ' Returns the work order number text exactly as stored.
                Return Me.woNumberField
            End Get
            Set
                ' Stores the work order number with no format check, even though several other
                ' identifiers on this class are numeric.
                Me.woNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property jobNumber() As String
            Get
                Return Me.jobNumberField
            End Get
            Set
                Me.jobNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As String
            Get
                ' Returns the free-text description, Nothing if the element was absent.
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property statusCode() As String
            Get
                ' The status code is plain text here; nothing restricts it to a fixed set of
                ' values.
                Return Me.statusCodeField
            End Get
            Set
                Me.statusCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property location() As String
            Get
                ' The location is a string on this class, while customerCall uses an
                ' outageLocation object for the same name, so the two cannot be assigned to each
                ' other.
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property county() As String
            Get
                Return Me.countyField
            End Get
            Set
                Me.countyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxDist() As String
            Get
                Return Me.taxDistField
            End Get
            Set
                Me.taxDistField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property franchiseDist() As String
            Get
                Return Me.franchiseDistField
            End Get
            Set
                Me.franchiseDistField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property schoolDist() As String
            Get
                Return Me.schoolDistField
            End Get
            Set
                Me.schoolDistField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property district() As String
            Get
                Return Me.districtField
            End Get
            Set
                Me.districtField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property systemVolts() As Single
            Get
                ' Returns the stored voltage even when systemVoltsSpecified is False, in which
                ' case the 0 default is not meaningful.
                Return Me.systemVoltsField
            End Get
            Set
                ' Assigning a voltage does not set systemVoltsSpecified; the flag has to be set
                ' separately or the value is dropped on serialization.
                Me.systemVoltsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property systemVoltsSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag from becoming its own element; the serializer reads it
                ' only to decide whether systemVolts is written.
                Return Me.systemVoltsFieldSpecified
            End Get
            Set
                ' Setting this False drops systemVolts from the next serialized output without
                ' clearing the stored voltage.
                Me.systemVoltsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property woType() As String
            Get
                Return Me.woTypeField
            End Get
            Set
                Me.woTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cd740c() As String
            Get
                ' Field and property names such as this one become element names as written, since
                ' no XmlElement attribute renames them.
                Return Me.cd740cField
            End Get
            Set
                Me.cd740cField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ext740c() As String
            Get
                Return Me.ext740cField
            End Get
            Set
                Me.ext740cField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property loanNo() As String
            Get
                Return Me.loanNoField
            End Get
            Set
                Me.loanNoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cwpYr() As String
            Get
                Return Me.cwpYrField
            End Get
            Set
                Me.cwpYrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cwpCd() As String
            Get
                Return Me.cwpCdField
            End Get
            Set
                Me.cwpCdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property budgetPur() As Long
            Get
                ' Long value for budgetPur, written as an xs:long element only when
                ' budgetPurSpecified is True.
                Return Me.budgetPurField
            End Get
            Set
                Me.budgetPurField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property budgetPurSpecified() As Boolean
            Get
                ' Set to True by the serializer when a budgetPur element is read; callers check it
                ' before trusting budgetPur.
                Return Me.budgetPurFieldSpecified
            End Get
            Set
                Me.budgetPurFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property acNo() As Long
            Get
                ' Returns acNo, which is 0 by default whether or not it was ever set.
                Return Me.acNoField
            End Get
            Set
                Me.acNoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property acNoSpecified() As Boolean
            Get
                ' Controls whether acNo appears in the output. acNo = 0 with this True writes a
                ' literal 0 element.
                Return Me.acNoFieldSpecified
            End Get
            Set
                Me.acNoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property budgetCode() As Long
            Get
                ' Long budget code; its value is only meaningful when budgetCodeSpecified is True.
                Return Me.budgetCodeField
            End Get
            Set
                Me.budgetCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property budgetCodeSpecified() As Boolean
            Get
                ' Companion flag for budgetCode, following the same write and read rules as the
                ' other ...Specified members.
                Return Me.budgetCodeFieldSpecified
            End Get
            Set
                Me.budgetCodeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property actCode() As String
            Get
                ' actCode is text rather than Long, so, unlike deptCode, it needs no ...Specified
                ' flag.
                Return Me.actCodeField
            End Get
            Set
                Me.actCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property deptCode() As Long
            Get
                ' Returns the department code, defaulting to 0.
                Return Me.deptCodeField
            End Get
            Set
                Me.deptCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property deptCodeSpecified() As Boolean
            Get
                ' Tells whether deptCode is written or was present in the XML that was read.
                Return Me.deptCodeFieldSpecified
            End Get
            Set
                Me.deptCodeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property wrhsCode() As Long
            Get
                ' Warehouse code value, written only when wrhsCodeSpecified is True.
                Return Me.wrhsCodeField
            End Get
            Set
                Me.wrhsCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property wrhsCodeSpecified() As Boolean
            Get
                ' Flag consulted for wrhsCode during serialization, and set during
                ' deserialization.
                Return Me.wrhsCodeFieldSpecified
            End Get
            Set
                Me.wrhsCodeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property grpCode() As Long
            Get
                ' Group code value with a paired flag.
                Return Me.grpCodeField
            End Get
            Set
                Me.grpCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property grpCodeSpecified() As Boolean
            Get
                ' Without this set to True, grpCode never reaches the XML.
                Return Me.grpCodeFieldSpecified
            End Get
            Set
                Me.grpCodeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property crewCode() As String
            Get
                ' crewCode is text, so Nothing alone marks it absent.
                Return Me.crewCodeField
            End Get
            Set
                Me.crewCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property startDate() As Date
            Get
                ' Returns the start date, Date.MinValue when never set or when the element was
                ' absent.
                Return Me.startDateField
            End Get
            Set
                ' Assigns the date. Its time zone kind affects how XmlSerializer writes the
                ' dateTime text, so callers should be consistent about using local or UTC values.
                Me.startDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property startDateSpecified() As Boolean
            Get
                ' Gates the startDate element in both directions.
                Return Me.startDateFieldSpecified
            End Get
            Set
                Me.startDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property clsDate() As Date
            Get
                ' Close date for the ticket; it is independent of startDate, and no ordering
                ' between the two is checked.
                Return Me.clsDateField
            End Get
            Set
                Me.clsDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property clsDateSpecified() As Boolean
            Get
                ' Flag for clsDate; leaving it False keeps an unset Date.MinValue from being sent.
                Return Me.clsDateFieldSpecified
            End Get
            Set
                Me.clsDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property estDate() As Date
            Get
                ' Estimated date, which also defaults to Date.MinValue.
                Return Me.estDateField
            End Get
            Set
                Me.estDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property estDateSpecified() As Boolean
            Get
                ' Flag for estDate.
                Return Me.estDateFieldSpecified
            End Get
            Set
                Me.estDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property contCode() As String
            Get
                ' Contract code stored as text.
                Return Me.contCodeField
            End Get
            Set
                Me.contCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property priority() As Long
            Get
                ' Returns priority; with prioritySpecified False the 0 here carries no meaning.
                Return Me.priorityField
            End Get
            Set
                ' For example, assigning 3 here and then True to prioritySpecified yields a
                ' priority element containing 3.
                Me.priorityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property prioritySpecified() As Boolean
            Get
                ' Read by the serializer before writing priority, and set by it after reading one.
                Return Me.priorityFieldSpecified
            End Get
            Set
                Me.priorityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property duration() As Single
            Get
                ' Returns the duration as a Single, so fractional values survive a round trip.
                Return Me.durationField
            End Get
            Set
                Me.durationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property durationSpecified() As Boolean
            Get
                ' Flag for duration; the ticket's duration is dropped from the output while this
                ' is False.
                Return Me.durationFieldSpecified
            End Get
            Set
                Me.durationFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class meterConnectivity
        Inherits mspObject
        
        ''' <summary>
        ''' Records one meter's move from an old substation, feeder and phase to new ones, along
        ''' with an outage record identifier and an event time. The old and new triples are
        ''' independent members; nothing checks that they differ or that both are filled.
        ''' </summary>
        Private outageRecordIDField As String
        
        ''' <summary>
        ''' Event time as a Date, paired with eventTimeFieldSpecified.
        ''' </summary>
        Private eventTimeField As Date
        
        Private eventTimeFieldSpecified As Boolean
        
        Private servLocField As String
        
        Private meterNoField As String
        
        Private oldSubstationField As String
        
        Private oldFeederField As String
        
        ''' <summary>
        ''' phaseCd is an enum, so it cannot be Nothing; its zero value is what appears when nothing
        ''' was set, and oldPhaseFieldSpecified separates that from a real phase.
        ''' </summary>
        Private oldPhaseField As phaseCd
        
        Private oldPhaseFieldSpecified As Boolean
        
        Private newSubstationField As String
        
        Private newFeederField As String
        
        ''' <summary>
        ''' Same enum handling as oldPhaseField, for the phase after the change.
        ''' </summary>
        Private newPhaseField As phaseCd
        
        Private newPhaseFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property outageRecordID() As String
            Get
                ' Returns the outage record identifier text.
                Return Me.outageRecordIDField
            End Get
            Set
                Me.outageRecordIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property eventTime() As Date
            Get
                ' Returns the event time, meaningful only when eventTimeSpecified is True.
                Return Me.eventTimeField
            End Get
            Set
                Me.eventTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property eventTimeSpecified() As Boolean
            Get
                ' XmlIgnore flag controlling whether eventTime is written.
                Return Me.eventTimeFieldSpecified
            End Get
            Set
                Me.eventTimeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property servLoc() As String
            Get
                ' Service location text, with no link enforced to meterNo.
                Return Me.servLocField
            End Get
            Set
                Me.servLocField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property meterNo() As String
            Get
                ' Meter number text, with no format check.
                Return Me.meterNoField
            End Get
            Set
                Me.meterNoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property oldSubstation() As String
            Get
                ' Substation before the change; Nothing omits the element.
                Return Me.oldSubstationField
            End Get
            Set
                Me.oldSubstationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property oldFeeder() As String
            Get
                Return Me.oldFeederField
            End Get
            Set
                Me.oldFeederField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property oldPhase() As phaseCd
            Get
                ' Returns the old phase enum value. XmlSerializer writes enum members by their
                ' names rather than their numbers.
                Return Me.oldPhaseField
            End Get
            Set
                ' Assigning a phase does not set oldPhaseSpecified; both must be set for the old
                ' phase to be sent.
                Me.oldPhaseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property oldPhaseSpecified() As Boolean
            Get
                ' Gates the oldPhase element.
                Return Me.oldPhaseFieldSpecified
            End Get
            Set
                Me.oldPhaseFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property newSubstation() As String
            Get
                ' Substation after the change.
                Return Me.newSubstationField
            End Get
            Set
                Me.newSubstationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property newFeeder() As String
            Get
                Return Me.newFeederField
            End Get
            Set
                Me.newFeederField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property newPhase() As phaseCd
            Get
                ' Returns the new phase enum value.
                Return Me.newPhaseField
            End Get
            Set
                Me.newPhaseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property newPhaseSpecified() As Boolean
            Get
                ' Gates the newPhase element; with it False the new phase is left out even when
                ' oldPhase is written.
                Return Me.newPhaseFieldSpecified
            End Get
            Set
                Me.newPhaseFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class callBackList
        Inherits mspObject
        
        ''' <summary>
        ''' Lists the customers to call back for one outage, along with the outage's status, a
        ''' description and an attached message. The outageStatus property shares its name with its
        ''' enum type, and in the declarations below, "As outageStatus" still refers to the type.
        ''' </summary>
        Private outageEventIDField As String
        
        ''' <summary>
        ''' Enum value for the outage status; its default zero value is only sent when
        ''' outageStatusFieldSpecified is True.
        ''' </summary>
        Private outageStatusField As outageStatus
        
        Private outageStatusFieldSpecified As Boolean
        
        Private outageDescriptionField As String
        
        ''' <summary>
        ''' Customer array written inside an outageCustomerList wrapper, with one child element per
        ''' entry.
        ''' </summary>
        Private outageCustomerListField() As outageCustomer
        
        ''' <summary>
        ''' A single message object; as a reference type it is omitted while Nothing, so it needs no
        ''' flag.
        ''' </summary>
        Private messageField As message
        
        '''<remarks/>
        Public Property outageEventID() As String
            Get
                ' Returns the outage event identifier.
                Return Me.outageEventIDField
            End Get
            Set
                Me.outageEventIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property outageStatus() As outageStatus
            Get
                ' Returns the status enum, whose value is meaningful only together with
                ' outageStatusSpecified.
                Return Me.outageStatusField
            End Get
            Set
                Me.outageStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property outageStatusSpecified() As Boolean
            Get
                ' Flag that decides whether outageStatus is serialized.
                Return Me.outageStatusFieldSpecified
            End Get
            Set
                Me.outageStatusFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property outageDescription() As String
            Get
                ' Returns the free-text outage description.
                Return Me.outageDescriptionField
            End Get
            Set
                Me.outageDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property outageCustomerList() As outageCustomer()
            Get
                ' Returns the shared customer array reference, which may be Nothing.
                Return Me.outageCustomerListField
            End Get
            Set
                ' Stores the customer array without copying it.
                Me.outageCustomerListField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property message() As message
            Get
                ' Returns the message object; the property and its type share a name, as with
                ' outageStatus.
                Return Me.messageField
            End Get
            Set
                ' Replaces the whole message reference, and Nothing removes the element.
                Me.messageField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class measurement
        Inherits mspObject
        
        ''' <summary>
        ''' Binds a measuring device identifier to the list of measurement types it reports. Both
        ''' members are references, so Nothing marks either one as absent.
        ''' </summary>
        Private measurementDeviceIDField As String
        
        ''' <summary>
        ''' The array of measurement types, serialized inside a measurementTypeList wrapper.
        ''' </summary>
        Private measurementTypeListField() As measurementType
        
        '''<remarks/>
        Public Property measurementDeviceID() As String
            Get
                ' Returns the device identifier text.
                Return Me.measurementDeviceIDField
            End Get
            Set
                Me.measurementDeviceIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property measurementTypeList() As measurementType()
            Get
                ' Returns the live array, so edits to it change later output.
                Return Me.measurementTypeListField
            End Get
            Set
                ' Stores the caller's array reference.
                Me.measurementTypeListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class customerCall
        Inherits mspObject
        
        ''' <summary>
        ''' One customer call, with its time, type, priority, taker and location. The enums callType
        ''' and priorityType each have a ...Specified flag, while location is a nested
        ''' outageLocation object.
        ''' </summary>
        Private custIDField As String
        
        ''' <summary>
        ''' Call time, defaulting to Date.MinValue until set.
        ''' </summary>
        Private callTimeField As Date
        
        Private callTimeFieldSpecified As Boolean
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Enum call type; while callTypeFieldSpecified is False, its zero default is not sent.
        ''' </summary>
        Private callTypeField As callType
        
        Private callTypeFieldSpecified As Boolean
        
        Private takenByField As String
        
        ''' <summary>
        ''' Enum priority; it is separate from workTicket's Long priority and not interchangeable
        ''' with it.
        ''' </summary>
        Private callPriorityField As priorityType
        
        Private callPriorityFieldSpecified As Boolean
        
        ''' <summary>
        ''' A structured outageLocation rather than text, so the location is serialized as a nested
        ''' element.
        ''' </summary>
        Private locationField As outageLocation
        
        '''<remarks/>
        Public Property custID() As String
            Get
                ' Returns the customer identifier text.
                Return Me.custIDField
            End Get
            Set
                Me.custIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property callTime() As Date
            Get
                ' Returns callTime, meaningful only with callTimeSpecified True.
                Return Me.callTimeField
            End Get
            Set
                Me.callTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property callTimeSpecified() As Boolean
            Get
                ' Flag for callTime.
                Return Me.callTimeFieldSpecified
            End Get
            Set
                Me.callTimeFieldSpecified = value
            End Set
        End Property
        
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
        Public Property callType() As callType
            Get
                ' Returns the call type enum.
                Return Me.callTypeField
            End Get
            Set
                Me.callTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property callTypeSpecified() As Boolean
            Get
                ' Flag for callType.
                Return Me.callTypeFieldSpecified
            End Get
            Set
                Me.callTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property takenBy() As String
            Get
                ' Text naming who took the call, with no format enforced.
                Return Me.takenByField
            End Get
            Set
                Me.takenByField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property callPriority() As priorityType
            Get
                ' Returns the call priority enum.
                Return Me.callPriorityField
            End Get
            Set
                Me.callPriorityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property callPrioritySpecified() As Boolean
            Get
                ' Flag for callPriority.
                Return Me.callPriorityFieldSpecified
            End Get
            Set
                Me.callPriorityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property location() As outageLocation
            Get
                ' Returns the nested location object, Nothing when absent.
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class connectDisconnectList
        Inherits mspObject
        
        ''' <summary>
        ''' A disconnect date plus a list of connect or disconnect customers. The date has its own
        ''' flag, while the list uses Nothing for absence.
        ''' </summary>
        Private disconnectDateField As Date
        
        Private disconnectDateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Backing array for CDList. The field name starts with a lower-case c while the property,
        ''' and so the element name, is CDList.
        ''' </summary>
        Private cDListField() As CDCustomer
        
        '''<remarks/>
        Public Property disconnectDate() As Date
            Get
                ' Returns the disconnect date.
                Return Me.disconnectDateField
            End Get
            Set
                Me.disconnectDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property disconnectDateSpecified() As Boolean
            Get
                ' Flag for disconnectDate.
                Return Me.disconnectDateFieldSpecified
            End Get
            Set
                Me.disconnectDateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property CDList() As CDCustomer()
            Get
                ' Returns the CDCustomer array, written inside a CDList wrapper element.
                Return Me.cDListField
            End Get
            Set
                ' Stores the caller's array reference; Nothing drops the wrapper.
                Me.cDListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class loadManagementEvent
        Inherits mspObject
        
        ''' <summary>
        ''' A load control event on a substation and feeder, with rate, duration and cycle time as
        ''' optional Singles. Item holds exactly one of two alternative elements, and which one is
        ''' written depends on the runtime type of the value stored in it.
        ''' </summary>
        Private substationNameField As String
        
        Private feederNameField As String
        
        Private feederNumberField As String
        
        ''' <summary>
        ''' groupNameField holds a Long despite its name, so it needs a ...Specified companion like
        ''' the other numbers.
        ''' </summary>
        Private groupNameField As Long
        
        Private groupNameFieldSpecified As Boolean
        
        ''' <summary>
        ''' Control event enum; the same enum type is used by powerFactorManagementEvent.
        ''' </summary>
        Private controlEventTypeField As controlEventType
        
        Private controlEventTypeFieldSpecified As Boolean
        
        Private applicationRateField As Single
        
        Private applicationRateFieldSpecified As Boolean
        
        Private durationField As Single
        
        Private durationFieldSpecified As Boolean
        
        Private cycleTimeField As Single
        
        Private cycleTimeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds either a Single or a Long, and the XmlElement attributes on Item map each type to
        ''' a different element name.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        Public Property substationName() As String
            Get
                ' Returns the substation name text.
                Return Me.substationNameField
            End Get
            Set
                Me.substationNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property feederName() As String
            Get
                ' Returns the feeder name text.
                Return Me.feederNameField
            End Get
            Set
                Me.feederNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property feederNumber() As String
            Get
                ' feederNumber is kept as text, not a number, so leading zeros are preserved.
                Return Me.feederNumberField
            End Get
            Set
                Me.feederNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property groupName() As Long
            Get
                ' Returns the Long stored for groupName.
                Return Me.groupNameField
            End Get
            Set
                Me.groupNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property groupNameSpecified() As Boolean
            Get
                ' Flag for groupName.
                Return Me.groupNameFieldSpecified
            End Get
            Set
                Me.groupNameFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property controlEventType() As controlEventType
            Get
                ' Returns the control event enum.
                Return Me.controlEventTypeField
            End Get
            Set
                Me.controlEventTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property controlEventTypeSpecified() As Boolean
            Get
                ' Flag for controlEventType.
                Return Me.controlEventTypeFieldSpecified
            End Get
            Set
                Me.controlEventTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property applicationRate() As Single
            Get
                ' Returns applicationRate as a Single.
                Return Me.applicationRateField
            End Get
            Set
                Me.applicationRateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property applicationRateSpecified() As Boolean
            Get
                ' Flag for applicationRate.
                Return Me.applicationRateFieldSpecified
            End Get
            Set
                Me.applicationRateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property duration() As Single
            Get
                ' Returns this event's duration.
                Return Me.durationField
            End Get
            Set
                Me.durationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property durationSpecified() As Boolean
            Get
                ' Flag for duration.
                Return Me.durationFieldSpecified
            End Get
            Set
                Me.durationFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cycleTime() As Single
            Get
                ' Returns cycleTime.
                Return Me.cycleTimeField
            End Get
            Set
                Me.cycleTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cycleTimeSpecified() As Boolean
            Get
                ' Flag for cycleTime.
                Return Me.cycleTimeFieldSpecified
            End Get
            Set
                Me.cycleTimeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("controlLoad", GetType(Single)),  _
         System.Xml.Serialization.XmlElementAttribute("dutyCycle", GetType(Long))>  _
        Public Property Item() As Object
            Get
                ' For example, Item = 2.5F is written as a controlLoad element, and Item = 40L as
                ' a dutyCycle element. Reading sets Item to a boxed Single or Long to match
                ' whichever element was found, so callers test its type before casting.
                Return Me.itemField
            End Get
            Set
                ' Accepts any object, but only a Single or a Long matches a declared element. A
                ' value of another type, such as an Integer, makes serialization throw
                ' InvalidOperationException, while Nothing writes neither element.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class powerMonitor
        Inherits mspObject
        
        ''' <summary>
        ''' A power monitor report: call time, record number, phone details, event code, voltage and
        ''' acknowledgement state. The ack Boolean has its own ...Specified flag, so a False
        ''' acknowledgement can be told apart from a missing one.
        ''' </summary>
        Private callTimeField As Date
        
        Private callTimeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds the record number as text while it is typed as xsd:integer, so values wider than
        ''' Long still fit.
        ''' </summary>
        Private recordNumField As String
        
        Private areaCodeField As String
        
        Private phoneField As String
        
        ''' <summary>
        ''' pmEventCode enum value, gated by eventCodeFieldSpecified.
        ''' </summary>
        Private eventCodeField As pmEventCode
        
        Private eventCodeFieldSpecified As Boolean
        
        Private voltageField As Single
        
        Private voltageFieldSpecified As Boolean
        
        ''' <summary>
        ''' Acknowledgement flag. Being a value type, it defaults to False and needs
        ''' ackFieldSpecified for that False to be sent.
        ''' </summary>
        Private ackField As Boolean
        
        Private ackFieldSpecified As Boolean
        
        Private ackByField As String
        
        Private ackTimeField As Date
        
        Private ackTimeFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property callTime() As Date
            Get
                ' Returns the call time.
                Return Me.callTimeField
            End Get
            Set
                Me.callTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property callTimeSpecified() As Boolean
            Get
                ' Flag for callTime.
                Return Me.callTimeFieldSpecified
            End Get
            Set
                Me.callTimeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property recordNum() As String
            Get
                ' Returns the record number string as stored, or as read from the integer-typed
                ' element.
                Return Me.recordNumField
            End Get
            Set
                Me.recordNumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property areaCode() As String
            Get
                ' Area code text, stored separately from phone.
                Return Me.areaCodeField
            End Get
            Set
                Me.areaCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property phone() As String
            Get
                ' Phone number text.
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property eventCode() As pmEventCode
            Get
                ' Returns the event code enum.
                Return Me.eventCodeField
            End Get
            Set
                Me.eventCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property eventCodeSpecified() As Boolean
            Get
                ' Flag for eventCode.
                Return Me.eventCodeFieldSpecified
            End Get
            Set
                Me.eventCodeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property voltage() As Single
            Get
                ' Returns the voltage reading as a Single.
                Return Me.voltageField
            End Get
            Set
                Me.voltageField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property voltageSpecified() As Boolean
            Get
                ' Flag for voltage; a reading of 0 is sent only when this is True.
                Return Me.voltageFieldSpecified
            End Get
            Set
                Me.voltageFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ack() As Boolean
            Get
                ' Returns ack, which is False both when it was set False and when it was never
                ' sent; ackSpecified tells the two apart.
                Return Me.ackField
            End Get
            Set
                Me.ackField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ackSpecified() As Boolean
            Get
                ' Set True to send ack, including an explicit False.
                Return Me.ackFieldSpecified
            End Get
            Set
                Me.ackFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ackBy() As String
            Get
                ' Text naming who acknowledged the report.
                Return Me.ackByField
            End Get
            Set
                Me.ackByField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ackTime() As Date
            Get
                ' Acknowledgement time as a Date.
                Return Me.ackTimeField
            End Get
            Set
                Me.ackTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ackTimeSpecified() As Boolean
            Get
                ' Flag for ackTime; no check ties it to ack being True.
                Return Me.ackTimeFieldSpecified
            End Get
            Set
                Me.ackTimeFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class scadaAnalog
        Inherits mspObject
        
        ''' <summary>
        ''' One analog reading with a unit, a quality, a condition and a time stamp. Every member is
        ''' a value type or enum, so each has a ...Specified flag, and a fresh instance serializes
        ''' with none of them present.
        ''' </summary>
        Private valueField As Single
        
        Private valueFieldSpecified As Boolean
        
        ''' <summary>
        ''' uom enum for the unit of the reading.
        ''' </summary>
        Private unitField As uom
        
        Private unitFieldSpecified As Boolean
        
        ''' <summary>
        ''' qualityDescription enum for the reading's quality.
        ''' </summary>
        Private qualityField As qualityDescription
        
        Private qualityFieldSpecified As Boolean
        
        Private analogConditionField As analogCondition
        
        Private analogConditionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Time stamp of the reading.
        ''' </summary>
        Private timeStampField As Date
        
        Private timeStampFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property value() As Single
            Get
                ' Returns the reading; the property itself is named value.
                Return Me.valueField
            End Get
            Set
                ' Inside this Set block, value is the implicit setter parameter, which hides the
                ' property of the same name, so this stores the incoming number rather than
                ' reading the property back.
                Me.valueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property valueSpecified() As Boolean
            Get
                ' Flag for the reading; a 0 reading is written only when this is True.
                Return Me.valueFieldSpecified
            End Get
            Set
                ' Here too, value is the incoming Boolean, not the Single property.
                Me.valueFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unit() As uom
            Get
                ' Returns the unit enum.
                Return Me.unitField
            End Get
            Set
                Me.unitField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property unitSpecified() As Boolean
            Get
                ' Flag for unit.
                Return Me.unitFieldSpecified
            End Get
            Set
                Me.unitFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quality() As qualityDescription
            Get
                ' Returns the quality enum.
                Return Me.qualityField
            End Get
            Set
                Me.qualityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property qualitySpecified() As Boolean
            Get
                ' Flag for quality.
                Return Me.qualityFieldSpecified
            End Get
            Set
                Me.qualityFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property analogCondition() As analogCondition
            Get
                ' Returns the analog condition enum; the property has the same name as its type.
                Return Me.analogConditionField
            End Get
            Set
                Me.analogConditionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property analogConditionSpecified() As Boolean
            Get
                ' Flag for analogCondition.
                Return Me.analogConditionFieldSpecified
            End Get
            Set
                Me.analogConditionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property timeStamp() As Date
            Get
                ' Returns the reading's time stamp.
                Return Me.timeStampField
            End Get
            Set
                Me.timeStampField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property timeStampSpecified() As Boolean
            Get
                ' Flag for timeStamp.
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
    Public Class workOrderSelection
        Inherits mspObject
        
        ''' <summary>
        ''' A short work order summary with the number, job, description and status, all as text, so
        ''' only Nothing marks a value as absent and no flags exist.
        ''' </summary>
        Private woNumberField As String
        
        Private jobNumberField As String
        
        Private jobDescrField As String
        
        Private statusCodeField As String
        
        '''<remarks/>
        Public Property woNumber() As String
            Get
                ' Returns the work order number, matching workTicket's woNumber in name and type.
                Return Me.woNumberField
            End Get
            Set
                Me.woNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property jobNumber() As String
            Get
                ' Returns the job number text.
                Return Me.jobNumberField
            End Get
            Set
                Me.jobNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property jobDescr() As String
            Get
                ' jobDescr holds the text that workTicket keeps under description.
                Return Me.jobDescrField
            End Get
            Set
                Me.jobDescrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property statusCode() As String
            Get
                ' Returns the status code text.
                Return Me.statusCodeField
            End Get
            Set
                Me.statusCodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class powerFactorManagementEvent
        Inherits mspObject
        
        ''' <summary>
        ''' A power factor control event on one switch, with an optional control event enum.
        ''' </summary>
        Private switchIDField As String
        
        Private controlEventTypeField As controlEventType
        
        Private controlEventTypeFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property switchID() As String
            Get
                ' Returns the switch identifier text.
                Return Me.switchIDField
            End Get
            Set
                Me.switchIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property controlEventType() As controlEventType
            Get
                ' Returns the control event enum.
                Return Me.controlEventTypeField
            End Get
            Set
                Me.controlEventTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property controlEventTypeSpecified() As Boolean
            Get
                ' Flag for controlEventType.
                Return Me.controlEventTypeFieldSpecified
            End Get
            Set
                Me.controlEventTypeFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class domainMember
        
        ''' <summary>
        ''' A plain code and description pair that, unlike most classes here, does not inherit
        ''' mspObject, so it carries only these two members.
        ''' </summary>
        Private codeField As String
        
        Private descriptionField As String
        
        '''<remarks/>
        Public Property code() As String
            Get
                ' Returns the code text.
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property description() As String
            Get
                ' Returns the description text.
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class errorObject
        
        ''' <summary>
        ''' Reports one error on an object. Every member carries XmlAttribute, so the whole error
        ''' appears as attributes on a single element with no child elements. The class does not
        ''' inherit mspObject.
        ''' </summary>
        Private objectIDField As String
        
        ''' <summary>
        ''' The error text. As an attribute value, a Nothing here omits the attribute.
        ''' </summary>
        Private errorStringField As String
        
        Private nounTypeField As String
        
        ''' <summary>
        ''' Event time, written as a dateTime attribute only when eventTimeFieldSpecified is True.
        ''' </summary>
        Private eventTimeField As Date
        
        Private eventTimeFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property objectID() As String
            Get
                ' Returns the object identifier, read from the objectID attribute.
                Return Me.objectIDField
            End Get
            Set
                Me.objectIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property errorString() As String
            Get
                ' Returns the error text.
                Return Me.errorStringField
            End Get
            Set
                Me.errorStringField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property nounType() As String
            Get
                ' Returns the noun type text from the nounType attribute.
                Return Me.nounTypeField
            End Get
            Set
                Me.nounTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property eventTime() As Date
            Get
                ' Returns the event time attribute value.
                Return Me.eventTimeField
            End Get
            Set
                Me.eventTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property eventTimeSpecified() As Boolean
            Get
                ' Flag for the eventTime attribute; XmlIgnore keeps the flag itself out of the
                ' XML.
                Return Me.eventTimeFieldSpecified
            End Get
            Set
                Me.eventTimeFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PingURLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of the asynchronous PingURL call, held as an object array; only the entry at
        ''' index 0 is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build it; the exception, cancelled flag and
        ''' user state go to the base class, which reports them through Error, Cancelled and
        ''' UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor has to receive these values so that RaiseExceptionIfNecessary
            ' can check them later.
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array reference as given, without copying or validating it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As errorObject()
            Get
                ' Throws before any result is read: TargetInvocationException wrapping Error if
                ' the call failed, or InvalidOperationException if it was cancelled. Reading
                ' Result in a completion handler therefore has to happen after checking Error and
                ' Cancelled, or inside a Try block.
                Me.RaiseExceptionIfNecessary
                ' Option Strict requires this explicit cast from Object. A Nothing entry gives
                ' Nothing, an entry of another type throws InvalidCastException, and an empty
                ' array throws IndexOutOfRangeException.
                Return CType(Me.results(0),errorObject())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMethodsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of the asynchronous GetMethods call; the first entry is expected to be a string
        ''' array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction path as PingURLCompletedEventArgs, and likewise Friend.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the error, cancellation and state up so the base class can enforce them when
            ' Result is read.
            MyBase.New(exception, cancelled, userState)
            ' Stores the results reference as received.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' Throws if the call failed or was cancelled, so Result cannot hand back a partial
                ' or default value in those cases.
                Me.RaiseExceptionIfNecessary
                ' Casts entry 0 to a string array. A Nothing entry returns Nothing, so callers
                ' should check for it before iterating the names.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
End Namespace
