' Holds XML-serializable data classes for capacitor banks and their capacitors, outage status,
' circuit elements, crews with their trucks, employees and equipment, connect/disconnect events,
' meter history logs, timesheets and background graphics. Every class here derives from the
' abstract mspObject, capacitorBank through mspBankObject, and mspObject carries the shared
' identity attributes and the list of derived types the XmlSerializer must be told about. Each
' class is only private fields behind pass-through properties with no logic, so XmlSerializer does
' all reading and writing through those properties. Optional value-typed members come paired with
' an XmlIgnore'd Specified flag that decides whether the member is written and records whether it
' was read. Reference-typed members have no flag: Nothing leaves them out of the XML.
Namespace OD_OA
''' <summary>
''' A bank of capacitors mapped to an XML type in the schema namespace. XmlSerializer writes the
''' inherited mspObject and mspBankObject members before the ones declared here, and then writes
''' these elements in property declaration order. Reordering the properties therefore changes the
''' element order in the output, which a consumer validating against an ordered schema sequence may
''' reject.
''' </summary>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(Namespace:="http://www.multispeak.org/Version_3.0")> _
Public Class capacitorBank
    Inherits mspBankObject

    ''' <summary>
    ''' Enum value for the connectionCd element. Being a value type, it cannot be Nothing, so it
    ''' always holds some enum member; only connectionCdFieldSpecified tells whether that member was
    ''' actually read or should be written.
    ''' </summary>
    Private connectionCdField As connectionCode

    ''' <summary>
    ''' Backing field for connectionCdSpecified. It starts False, so a new capacitorBank writes no
    ''' connectionCd element until a caller sets the flag to True. On deserialization XmlSerializer
    ''' sets it to True only when the element was present in the input.
    ''' </summary>
    Private connectionCdFieldSpecified As Boolean

    ''' <summary>
    ''' swType value, paired with swTypeFieldSpecified under the same rule as connectionCd: the
    ''' value is written only while the flag is True.
    ''' </summary>
    Private swTypeField As swType

    Private swTypeFieldSpecified As Boolean

    Private swStatusField As swStatus

    Private swStatusFieldSpecified As Boolean

    ''' <summary>
    ''' swOn and swOff are Single values. Without their flags a stored 0 could not be told apart
    ''' from a missing element, because an unset Single field already reads as 0.
    ''' </summary>
    Private swOnField As Single

    Private swOnFieldSpecified As Boolean

    Private swOffField As Single

    Private swOffFieldSpecified As Boolean

    ''' <summary>
    ''' Reference to another object by objectRef. There is no Specified partner: a reference type
    ''' can be Nothing, and XmlSerializer omits the cntrCkt element when it is.
    ''' </summary>
    Private cntrCktField As objectRef

    ''' <summary>
    ''' bankKvar and volts follow the Single-plus-flag pattern. Both must be set, value and flag,
    ''' for the element to appear in output.
    ''' </summary>
    Private bankKvarField As Single

    Private bankKvarFieldSpecified As Boolean

    Private voltsField As Single

    Private voltsFieldSpecified As Boolean

    ''' <summary>
    ''' Capacitors making up the bank. Nothing means no capacitorList wrapper element is written at
    ''' all. An empty array writes an empty wrapper, so Nothing and zero-length are not the same on
    ''' the wire.
    ''' </summary>
    Private capacitorListField() As capacitor

    '''<remarks/>
    Public Property connectionCd() As connectionCode
        Get
            ' Returns the stored enum even when connectionCdSpecified is False. Callers reading
            ' deserialized data should check the flag first, because an absent element leaves the
            ' enum's default member here.
            Return Me.connectionCdField
        End Get
        Set(ByVal value As connectionCode)
            ' Setting the value does not touch connectionCdSpecified. Code that fills this
            ' property must also set the flag, or the value is silently dropped when serialized.
            Me.connectionCdField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property connectionCdSpecified() As Boolean
        Get
            Return Me.connectionCdFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            ' Setting True while connectionCd was never assigned writes the enum's default member.
            ' Setting False suppresses an assigned value.
            Me.connectionCdFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property swType() As swType
        Get
            Return Me.swTypeField
        End Get
        Set(ByVal value As swType)
            Me.swTypeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property swTypeSpecified() As Boolean
        Get
            Return Me.swTypeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.swTypeFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property swStatus() As swStatus
        Get
            Return Me.swStatusField
        End Get
        Set(ByVal value As swStatus)
            ' Same flag contract as connectionCd: assigning swStatus alone leaves
            ' swStatusSpecified False, so nothing is emitted.
            Me.swStatusField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property swStatusSpecified() As Boolean
        Get
            Return Me.swStatusFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.swStatusFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property swOn() As Single
        Get
            Return Me.swOnField
        End Get
        Set(ByVal value As Single)
            ' For example, swOn = 118.5 with swOnSpecified left False produces no swOn element.
            ' After swOnSpecified = True it is written as 118.5.
            Me.swOnField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property swOnSpecified() As Boolean
        Get
            Return Me.swOnFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            ' Read back from XML, this flag is True exactly when a swOn element was present, even
            ' if its value was 0.
            Me.swOnFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property swOff() As Single
        Get
            Return Me.swOffField
        End Get
        Set(ByVal value As Single)
            Me.swOffField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property swOffSpecified() As Boolean
        Get
            Return Me.swOffFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.swOffFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property cntrCkt() As objectRef
        Get
            ' Returns the same objectRef instance that was stored, so changes made through the
            ' returned object show up in this bank.
            Return Me.cntrCktField
        End Get
        Set(ByVal value As objectRef)
            Me.cntrCktField = value
        End Set
    End Property

    '''<remarks/>
    Public Property bankKvar() As Single
        Get
            Return Me.bankKvarField
        End Get
        Set(ByVal value As Single)
            ' Worked case: bankKvar = 300 with bankKvarSpecified False serializes no bankKvar
            ' element, and a reader then sees bankKvar as 0. Set bankKvarSpecified = True to send
            ' 300.
            Me.bankKvarField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property bankKvarSpecified() As Boolean
        Get
            Return Me.bankKvarFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.bankKvarFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property volts() As Single
        Get
            Return Me.voltsField
        End Get
        Set(ByVal value As Single)
            ' volts needs voltsSpecified = True to be emitted, exactly like bankKvar.
            Me.voltsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property voltsSpecified() As Boolean
        Get
            Return Me.voltsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.voltsFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItem(IsNullable:=False)> _
    Public Property capacitorList() As capacitor()
        Get
            ' Arrays are reference types, so this returns the stored array itself. Assigning into
            ' its elements changes this bank's list without going through the setter.
            Return Me.capacitorListField
        End Get
        Set(ByVal value As capacitor())
            ' Stores the caller's array reference as-is. Later edits the caller makes to that
            ' array are visible here.
            Me.capacitorListField = value
        End Set
    End Property
End Class

''' <summary>
''' One capacitor within a bank's capacitorList. It derives directly from mspObject, so each
''' capacitor carries its own objectID, verb and other identity attributes alongside phase and kvar.
''' </summary>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(Namespace:="http://www.multispeak.org/Version_3.0")> _
Public Class capacitor
    Inherits mspObject

    ''' <summary>
    ''' Phase as an mspPhase enum, emitted only while phaseFieldSpecified is True. circuitElement
    ''' uses a different enum, phaseCd, for its phase.
    ''' </summary>
    Private phaseField As mspPhase

    Private phaseFieldSpecified As Boolean

    ''' <summary>
    ''' Rating of this capacitor as a Single, with its own Specified flag. A bank's bankKvar is a
    ''' separate field, and nothing here keeps it in step with the sum of the capacitors' kvar
    ''' values.
    ''' </summary>
    Private kvarField As Single

    Private kvarFieldSpecified As Boolean

    '''<remarks/>
    Public Property phase() As mspPhase
        Get
            Return Me.phaseField
        End Get
        Set(ByVal value As mspPhase)
            ' Assigning phase does not set phaseSpecified, so the caller must set both.
            Me.phaseField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property phaseSpecified() As Boolean
        Get
            Return Me.phaseFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.phaseFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property kvar() As Single
        Get
            Return Me.kvarField
        End Get
        Set(ByVal value As Single)
            ' Single keeps about seven significant digits. For example, 123456.78 is held as the
            ' nearest Single, 123456.78125, before it is ever serialized.
            Me.kvarField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property kvarSpecified() As Boolean
        Get
            ' True after deserialization only when a kvar element was read, which separates a real
            ' 0 from an absent value.
            Return Me.kvarFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.kvarFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Abstract base for all these schema objects. Each XmlInclude entry registers a derived type, so a
''' property or array declared as mspObject can hold that subtype and XmlSerializer writes and reads
''' it with an xsi:type marker. A new subclass that may appear where mspObject is expected must be
''' added to this list, otherwise serializing it throws because the type was not expected.
''' </summary>
<System.Serializable(), _
System.Xml.Serialization.XmlInclude(GetType(outageEventStatus)), _
System.Xml.Serialization.XmlInclude(GetType(circuitElement)), _
System.Xml.Serialization.XmlInclude(GetType(truck)), _
System.Xml.Serialization.XmlInclude(GetType(crew)), _
System.Xml.Serialization.XmlInclude(GetType(employee)), _
System.Xml.Serialization.XmlInclude(GetType(equipment)), _
System.Xml.Serialization.XmlInclude(GetType(connectDisconnectEvent)), _
System.Xml.Serialization.XmlInclude(GetType(historyLog)), _
System.Xml.Serialization.XmlInclude(GetType(timesheet)), _
System.Xml.Serialization.XmlInclude(GetType(employeeTimeRecord)), _
System.Xml.Serialization.XmlInclude(GetType(backgroundGraphics)), _
System.Xml.Serialization.XmlInclude(GetType(workOrder)), _
System.Xml.Serialization.XmlInclude(GetType(outageEvent)), _
System.Xml.Serialization.XmlInclude(GetType(materialManagementAssembly)), _
System.Xml.Serialization.XmlInclude(GetType(scadaPoints)), _
System.Xml.Serialization.XmlInclude(GetType(profileObject)), _
System.Xml.Serialization.XmlInclude(GetType(meterRead)), _
System.Xml.Serialization.XmlInclude(GetType(outageDetectionEvent)), _
System.Xml.Serialization.XmlInclude(GetType(materialItem)), _
System.Xml.Serialization.XmlInclude(GetType(laborCategory)), _
System.Xml.Serialization.XmlInclude(GetType(readingObject)), _
System.Xml.Serialization.XmlInclude(GetType(customer)), _
System.Xml.Serialization.XmlInclude(GetType(billingAccountLoad)), _
System.Xml.Serialization.XmlInclude(GetType(scadaStatus)), _
System.Xml.Serialization.XmlInclude(GetType(usage)), _
System.Xml.Serialization.XmlInclude(GetType(crewActionEvent)), _
System.Xml.Serialization.XmlInclude(GetType(mspResultsBase)), _
System.Xml.Serialization.XmlInclude(GetType(loadFlowResult)), _
System.Xml.Serialization.XmlInclude(GetType(shortCircuitAnalysisResult)), _
System.Xml.Serialization.XmlInclude(GetType(workTicket)), _
System.Xml.Serialization.XmlInclude(GetType(meterConnectivity)), _
System.Xml.Serialization.XmlInclude(GetType(message)), _
System.Xml.Serialization.XmlInclude(GetType(callBackList)), _
System.Xml.Serialization.XmlInclude(GetType(customersAttachedToDevice)), _
System.Xml.Serialization.XmlInclude(GetType(measurement)), _
System.Xml.Serialization.XmlInclude(GetType(outageLocation)), _
System.Xml.Serialization.XmlInclude(GetType(customerCall)), _
System.Xml.Serialization.XmlInclude(GetType(customersAffectedByOutage)), _
System.Xml.Serialization.XmlInclude(GetType(connectDisconnectList)), _
System.Xml.Serialization.XmlInclude(GetType(loadManagementEvent)), _
System.Xml.Serialization.XmlInclude(GetType(powerMonitor)), _
System.Xml.Serialization.XmlInclude(GetType(scadaAnalog)), _
System.Xml.Serialization.XmlInclude(GetType(workOrderSelection)), _
System.Xml.Serialization.XmlInclude(GetType(powerFactorManagementEvent)), _
System.Xml.Serialization.XmlInclude(GetType(mspLineObject)), _
System.Xml.Serialization.XmlInclude(GetType(genericLineFeature)), _
System.Xml.Serialization.XmlInclude(GetType(mspConnectivityLine)), _
System.Xml.Serialization.XmlInclude(GetType(mspElectricLine)), _
System.Xml.Serialization.XmlInclude(GetType(ugSecondaryLine)), _
System.Xml.Serialization.XmlInclude(GetType(ohSecondaryLine)), _
System.Xml.Serialization.XmlInclude(GetType(ugPrimaryLine)), _
System.Xml.Serialization.XmlInclude(GetType(ohPrimaryLine)), _
System.Xml.Serialization.XmlInclude(GetType(mspDevice)), _
System.Xml.Serialization.XmlInclude(GetType(meter)), _
System.Xml.Serialization.XmlInclude(GetType(feederObject)), _
System.Xml.Serialization.XmlInclude(GetType(capacitor)), _
System.Xml.Serialization.XmlInclude(GetType(mspSwitchingDevice)), _
System.Xml.Serialization.XmlInclude(GetType(mspOverCurrentDevice)), _
System.Xml.Serialization.XmlInclude(GetType(recloser)), _
System.Xml.Serialization.XmlInclude(GetType(fuse)), _
System.Xml.Serialization.XmlInclude(GetType(sectionalizer)), _
System.Xml.Serialization.XmlInclude(GetType(breaker)), _
System.Xml.Serialization.XmlInclude(GetType(transformer)), _
System.Xml.Serialization.XmlInclude(GetType(regulator)), _
System.Xml.Serialization.XmlInclude(GetType(gpsLocation)), _
System.Xml.Serialization.XmlInclude(GetType(mspPointObject)), _
System.Xml.Serialization.XmlInclude(GetType(spatialFeatureGroup)), _
System.Xml.Serialization.XmlInclude(GetType(genericPointFeature)), _
System.Xml.Serialization.XmlInclude(GetType(secondaryJunctionBox)), _
System.Xml.Serialization.XmlInclude(GetType(primaryCabinet)), _
System.Xml.Serialization.XmlInclude(GetType(streetLight)), _
System.Xml.Serialization.XmlInclude(GetType(riser)), _
System.Xml.Serialization.XmlInclude(GetType(powerSystemDevice)), _
System.Xml.Serialization.XmlInclude(GetType(pole)), _
System.Xml.Serialization.XmlInclude(GetType(measurementDevice)), _
System.Xml.Serialization.XmlInclude(GetType(loadManagementDevice)), _
System.Xml.Serialization.XmlInclude(GetType(genericAnnotationFeature)), _
System.Xml.Serialization.XmlInclude(GetType(mspConnectivityPoint)), _
System.Xml.Serialization.XmlInclude(GetType(mspElectricPoint)), _
System.Xml.Serialization.XmlInclude(GetType(substation)), _
System.Xml.Serialization.XmlInclude(GetType(fakeNodeSection)), _
System.Xml.Serialization.XmlInclude(GetType(mspMotorGenerator)), _
System.Xml.Serialization.XmlInclude(GetType(generator)), _
System.Xml.Serialization.XmlInclude(GetType(motor)), _
System.Xml.Serialization.XmlInclude(GetType(serviceLocation)), _
System.Xml.Serialization.XmlInclude(GetType(mspBankObject)), _
System.Xml.Serialization.XmlInclude(GetType(capacitorBank)), _
System.Xml.Serialization.XmlInclude(GetType(mspSwitchingBank)), _
System.Xml.Serialization.XmlInclude(GetType(switchDeviceBank)), _
System.Xml.Serialization.XmlInclude(GetType(overcurrentDeviceBank)), _
System.Xml.Serialization.XmlInclude(GetType(transformerBank)), _
System.Xml.Serialization.XmlInclude(GetType(regulatorBank)), _
System.Xml.Serialization.XmlInclude(GetType(station)), _
System.Xml.Serialization.XmlInclude(GetType(scadaPoint)), _
System.Xml.Serialization.XmlInclude(GetType(outageDetectionDevice)), _
System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(Namespace:="http://www.multispeak.org/Version_3.0")> _
Public MustInherit Class mspObject
    ''' <summary>
    ''' Single extensions element for schema extension data. Nothing omits it.
    ''' </summary>
    Private extensionsField As extensions

    ''' <summary>
    ''' Free-text comments element. A Nothing string is not written.
    ''' </summary>
    Private commentsField As String

    ''' <summary>
    ''' Extension items written inside an extensionsList wrapper element. Nothing entries are
    ''' skipped, per IsNullable False on the property.
    ''' </summary>
    Private extensionsListField() As extensionsItem

    ''' <summary>
    ''' Written as the objectID XML attribute rather than an element, and only when not Nothing. No
    ''' format or uniqueness is checked here.
    ''' </summary>
    Private objectIDField As String

    ''' <summary>
    ''' Action for this object, written as the verb attribute. The constructor starts it at
    ''' action.Change.
    ''' </summary>
    Private verbField As action

    ''' <summary>
    ''' errorString, replaceID and utility are further optional attributes. Each is written only
    ''' when its string is not Nothing.
    ''' </summary>
    Private errorStringField As String

    Private replaceIDField As String

    Private utilityField As String

    ''' <summary>
    ''' Catch-all for XML attributes on this element that map to no property. XmlSerializer fills it
    ''' while reading and writes its contents back out, so unrecognised attributes survive a
    ''' read-modify-write cycle.
    ''' </summary>
    Private anyAttrField() As System.Xml.XmlAttribute

    ''' <summary>
    ''' MustInherit prevents direct construction, but every derived class runs this constructor
    ''' through its own implicit one, so each object starts with verb set to Change.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' This must match the DefaultValue on verb. XmlSerializer omits the attribute when verb
        ' equals Change, and a reader that sees no verb keeps this constructor value. If the two
        ' disagreed, an omitted verb would be read back as something other than what was written.
        Me.verbField = action.Change
    End Sub

    '''<remarks/>
    Public Property extensions() As extensions
        Get
            ' Returns the stored extensions object itself, not a copy.
            Return Me.extensionsField
        End Get
        Set(ByVal value As extensions)
            Me.extensionsField = value
        End Set
    End Property

    '''<remarks/>
    Public Property comments() As String
        Get
            Return Me.commentsField
        End Get
        Set(ByVal value As String)
            Me.commentsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItem(IsNullable:=False)> _
    Public Property extensionsList() As extensionsItem()
        Get
            Return Me.extensionsListField
        End Get
        Set(ByVal value As extensionsItem())
            Me.extensionsListField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property objectID() As String
        Get
            Return Me.objectIDField
        End Get
        Set(ByVal value As String)
            ' No validation: Nothing or an empty string is accepted. Nothing leaves the objectID
            ' attribute out entirely.
            Me.objectIDField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttribute(), _
    System.ComponentModel.DefaultValueAttribute(action.Change)> _
    Public Property verb() As action
        Get
            ' Returns Change when the incoming XML had no verb attribute, because the
            ' constructor's value is left in place.
            Return Me.verbField
        End Get
        Set(ByVal value As action)
            ' Setting verb to Change means the attribute will not appear in output, because of the
            ' DefaultValue on this property. Any other action is always written.
            Me.verbField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property errorString() As String
        Get
            Return Me.errorStringField
        End Get
        Set(ByVal value As String)
            ' A non-Nothing errorString is written as an attribute on every serialization, so it
            ' should be cleared if it no longer applies.
            Me.errorStringField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property replaceID() As String
        Get
            Return Me.replaceIDField
        End Get
        Set(ByVal value As String)
            Me.replaceIDField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttribute()> _
    Public Property utility() As String
        Get
            Return Me.utilityField
        End Get
        Set(ByVal value As String)
            Me.utilityField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAnyAttribute()> _
    Public Property AnyAttr() As System.Xml.XmlAttribute()
        Get
            Return Me.anyAttrField
        End Get
        Set(ByVal value As System.Xml.XmlAttribute())
            ' Replaces the whole captured attribute set. Assigning Nothing drops every unmapped
            ' attribute from later output.
            Me.anyAttrField = value
        End Set
    End Property
End Class

''' <summary>
''' Status of an outage event. Every member is a value type paired with a Specified flag, so a
''' freshly created instance serializes with none of these elements until the flags are set.
''' </summary>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(Namespace:="http://www.multispeak.org/Version_3.0")> _
Public Class outageEventStatus
    Inherits mspObject

    ''' <summary>
    ''' outageStatus enum, written only while outageStatusFieldSpecified is True.
    ''' </summary>
    Private outageStatusField As outageStatus

    Private outageStatusFieldSpecified As Boolean

    ''' <summary>
    ''' Boolean flags such as crewDispatched need Specified partners because False is also the unset
    ''' default. crewDispatchedFieldSpecified is what separates "reported as False" from "not
    ''' reported".
    ''' </summary>
    Private crewDispatchedField As Boolean

    Private crewDispatchedFieldSpecified As Boolean

    Private crewOnSiteField As Boolean

    Private crewOnSiteFieldSpecified As Boolean

    ''' <summary>
    ''' Estimated time as a Date, serialized by XmlSerializer as an xs:dateTime string. An unset
    ''' Date holds the minimum date, so ETORSpecified, not the value, tells whether a time was
    ''' given.
    ''' </summary>
    Private eTORField As Date

    Private eTORFieldSpecified As Boolean

    Private customerFoundField As Boolean

    Private customerFoundFieldSpecified As Boolean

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
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property outageStatusSpecified() As Boolean
        Get
            Return Me.outageStatusFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.outageStatusFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property crewDispatched() As Boolean
        Get
            Return Me.crewDispatchedField
        End Get
        Set(ByVal value As Boolean)
            ' Assigning True here without crewDispatchedSpecified = True still writes nothing.
            Me.crewDispatchedField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property crewDispatchedSpecified() As Boolean
        Get
            Return Me.crewDispatchedFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.crewDispatchedFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property crewOnSite() As Boolean
        Get
            Return Me.crewOnSiteField
        End Get
        Set(ByVal value As Boolean)
            Me.crewOnSiteField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property crewOnSiteSpecified() As Boolean
        Get
            Return Me.crewOnSiteFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.crewOnSiteFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ETOR() As Date
        Get
            ' The XML element is named ETOR after the property, not after the lower-case field.
            ' Its flag must stay named ETORSpecified for XmlSerializer to pair them.
            Return Me.eTORField
        End Get
        Set(ByVal value As Date)
            ' The Date is stored with whatever Kind it carries, and XmlSerializer's dateTime
            ' formatting follows that Kind, so local, UTC and unspecified values can appear
            ' differently in the output.
            Me.eTORField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ETORSpecified() As Boolean
        Get
            Return Me.eTORFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.eTORFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property customerFound() As Boolean
        Get
            Return Me.customerFoundField
        End Get
        Set(ByVal value As Boolean)
            ' customerFound follows the same Boolean-plus-flag rule as crewDispatched and
            ' crewOnSite.
            Me.customerFoundField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property customerFoundSpecified() As Boolean
        Get
            Return Me.customerFoundFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.customerFoundFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' One element of a circuit, named and placed by plain strings: element, parent, substation, feeder
''' name and feeder number. Only elementType and phase are value types needing Specified flags. No
''' link between parentName and another circuitElement is checked here.
''' </summary>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(Namespace:="http://www.multispeak.org/Version_3.0")> _
Public Class circuitElement
    Inherits mspObject

    Private elementNameField As String

    Private parentNameField As String

    ''' <summary>
    ''' elementType uses its own circuitElementElementType enum, emitted only while
    ''' elementTypeFieldSpecified is True.
    ''' </summary>
    Private elementTypeField As circuitElementElementType

    Private elementTypeFieldSpecified As Boolean

    Private substationNameField As String

    Private feederNameField As String

    ''' <summary>
    ''' feederNo is a String, so any text is kept as-is, including leading zeros. For example, "007"
    ''' is written back as "007".
    ''' </summary>
    Private feederNoField As String

    ''' <summary>
    ''' Phase here is a phaseCd enum, a different type from capacitor's mspPhase, so values cannot
    ''' be copied between the two without a conversion.
    ''' </summary>
    Private phaseField As phaseCd

    Private phaseFieldSpecified As Boolean

    '''<remarks/>
    Public Property elementName() As String
        Get
            Return Me.elementNameField
        End Get
        Set(ByVal value As String)
            Me.elementNameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property parentName() As String
        Get
            Return Me.parentNameField
        End Get
        Set(ByVal value As String)
            Me.parentNameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property elementType() As circuitElementElementType
        Get
            Return Me.elementTypeField
        End Get
        Set(ByVal value As circuitElementElementType)
            ' Setting elementType alone does not mark it specified.
            Me.elementTypeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property elementTypeSpecified() As Boolean
        Get
            Return Me.elementTypeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.elementTypeFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property substationName() As String
        Get
            Return Me.substationNameField
        End Get
        Set(ByVal value As String)
            Me.substationNameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property feederName() As String
        Get
            Return Me.feederNameField
        End Get
        Set(ByVal value As String)
            Me.feederNameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property feederNo() As String
        Get
            Return Me.feederNoField
        End Get
        Set(ByVal value As String)
            Me.feederNoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property phase() As phaseCd
        Get
            Return Me.phaseField
        End Get
        Set(ByVal value As phaseCd)
            ' Requires phaseSpecified = True to be written, like every enum member here.
            Me.phaseField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property phaseSpecified() As Boolean
        Get
            Return Me.phaseFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.phaseFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' A truck record with free-text type and contact info and one optional Boolean.
''' </summary>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(Namespace:="http://www.multispeak.org/Version_3.0")> _
Public Class truck
    Inherits mspObject

    Private truckTypeField As String

    Private contactInfoField As String

    ''' <summary>
    ''' With isCompanyOwnedFieldSpecified False, nothing is said about ownership. Only when the flag
    ''' is True does False mean "not company owned".
    ''' </summary>
    Private isCompanyOwnedField As Boolean

    Private isCompanyOwnedFieldSpecified As Boolean

    '''<remarks/>
    Public Property truckType() As String
        Get
            Return Me.truckTypeField
        End Get
        Set(ByVal value As String)
            Me.truckTypeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property contactInfo() As String
        Get
            Return Me.contactInfoField
        End Get
        Set(ByVal value As String)
            Me.contactInfoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property isCompanyOwned() As Boolean
        Get
            Return Me.isCompanyOwnedField
        End Get
        Set(ByVal value As Boolean)
            ' Pair this with isCompanyOwnedSpecified = True, or the value is dropped on output.
            Me.isCompanyOwnedField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property isCompanyOwnedSpecified() As Boolean
        Get
            Return Me.isCompanyOwnedFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.isCompanyOwnedFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' A crew with its foreman, contact info, base location, type and nested lists of trucks, employees
''' and equipment. Nested items are full mspObject subclasses, so each one carries its own objectID
''' and verb independent of the crew's.
''' </summary>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(Namespace:="http://www.multispeak.org/Version_3.0")> _
Public Class crew
    Inherits mspObject

    Private foremanField As String

    Private contactInfoField As String

    ''' <summary>
    ''' isForeign is Boolean with a Specified flag, so False and "not stated" stay distinct.
    ''' </summary>
    Private isForeignField As Boolean

    Private isForeignFieldSpecified As Boolean

    Private baseLocationField As String

    Private crewTypeField As String

    ''' <summary>
    ''' Each of the three lists is written in its own wrapper element and omitted entirely when
    ''' Nothing. Entries that are Nothing are skipped.
    ''' </summary>
    Private truckListField() As truck

    Private employeeListField() As employee

    Private equipmentListField() As equipment

    '''<remarks/>
    Public Property foreman() As String
        Get
            Return Me.foremanField
        End Get
        Set(ByVal value As String)
            Me.foremanField = value
        End Set
    End Property

    '''<remarks/>
    Public Property contactInfo() As String
        Get
            Return Me.contactInfoField
        End Get
        Set(ByVal value As String)
            Me.contactInfoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property isForeign() As Boolean
        Get
            Return Me.isForeignField
        End Get
        Set(ByVal value As Boolean)
            ' Remember isForeignSpecified, or this value is not serialized.
            Me.isForeignField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property isForeignSpecified() As Boolean
        Get
            Return Me.isForeignFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.isForeignFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property baseLocation() As String
        Get
            Return Me.baseLocationField
        End Get
        Set(ByVal value As String)
            Me.baseLocationField = value
        End Set
    End Property

    '''<remarks/>
    Public Property crewType() As String
        Get
            Return Me.crewTypeField
        End Get
        Set(ByVal value As String)
            Me.crewTypeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItem(IsNullable:=False)> _
    Public Property truckList() As truck()
        Get
            Return Me.truckListField
        End Get
        Set(ByVal value As truck())
            ' Stores the array reference. The same truck objects may also sit in another crew's
            ' list, and nothing here prevents that sharing.
            Me.truckListField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItem(IsNullable:=False)> _
    Public Property employeeList() As employee()
        Get
            Return Me.employeeListField
        End Get
        Set(ByVal value As employee())
            ' Stores the caller's employee array without copying it.
            Me.employeeListField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItem(IsNullable:=False)> _
    Public Property equipmentList() As equipment()
        Get
            Return Me.equipmentListField
        End Get
        Set(ByVal value As equipment())
            ' Stores the equipment array reference as given.
            Me.equipmentListField = value
        End Set
    End Property
End Class

''' <summary>
''' A person record: name, contact info and skill as strings, plus isEmployee with its Specified
''' flag.
''' </summary>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(Namespace:="http://www.multispeak.org/Version_3.0")> _
Public Class employee
    Inherits mspObject

    Private employeeNameField As String

    Private contactInfoField As String

    ''' <summary>
    ''' isEmployee False is only meaningful when isEmployeeFieldSpecified is True. Otherwise the
    ''' element is absent and the field merely holds its default.
    ''' </summary>
    Private isEmployeeField As Boolean

    Private isEmployeeFieldSpecified As Boolean

    Private skillTypeField As String

    '''<remarks/>
    Public Property employeeName() As String
        Get
            Return Me.employeeNameField
        End Get
        Set(ByVal value As String)
            Me.employeeNameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property contactInfo() As String
        Get
            Return Me.contactInfoField
        End Get
        Set(ByVal value As String)
            Me.contactInfoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property isEmployee() As Boolean
        Get
            Return Me.isEmployeeField
        End Get
        Set(ByVal value As Boolean)
            ' Assigning True here still requires isEmployeeSpecified = True for output.
            Me.isEmployeeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property isEmployeeSpecified() As Boolean
        Get
            Return Me.isEmployeeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.isEmployeeFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property skillType() As String
        Get
            Return Me.skillTypeField
        End Get
        Set(ByVal value As String)
            Me.skillTypeField = value
        End Set
    End Property
End Class

''' <summary>
''' Equipment carrying only a free-text type beyond the inherited mspObject attributes.
''' </summary>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(Namespace:="http://www.multispeak.org/Version_3.0")> _
Public Class equipment
    Inherits mspObject

    ''' <summary>
    ''' Nothing omits the equipmentType element. An empty string is written as an empty element.
    ''' </summary>
    Private equipmentTypeField As String

    '''<remarks/>
    Public Property equipmentType() As String
        Get
            Return Me.equipmentTypeField
        End Get
        Set(ByVal value As String)
            Me.equipmentTypeField = value
        End Set
    End Property
End Class

''' <summary>
''' A connect/disconnect request or record tied to location, customer, account and meter
''' identifiers, all strings. The value-typed details come with Specified flags: load action, power
''' limit value and units, reason and amount due.
''' </summary>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(Namespace:="http://www.multispeak.org/Version_3.0")> _
Public Class connectDisconnectEvent
    Inherits mspObject

    Private servLocField As String

    Private custIDField As String

    Private gridLocationField As String

    Private accountNumberField As String

    Private meterIDField As String

    ''' <summary>
    ''' loadActionCode enum, emitted only while its flag is True. No rule here ties it to the reason
    ''' or limit fields.
    ''' </summary>
    Private loadActionCodeField As loadActionCode

    Private loadActionCodeFieldSpecified As Boolean

    ''' <summary>
    ''' The limit value and its units have separate flags, so either can be written without the
    ''' other. Keeping them consistent is up to the caller.
    ''' </summary>
    Private powerLimitationValueField As Single

    Private powerLimitationValueFieldSpecified As Boolean

    Private powerLimitationUnitsField As powerLimitationUnits

    Private powerLimitationUnitsFieldSpecified As Boolean

    Private reasonCodeField As reasonCode

    Private reasonCodeFieldSpecified As Boolean

    ''' <summary>
    ''' amountDue is a Single, so it carries binary floating-point rounding. For example, 0.1 is
    ''' held as about 0.100000001.
    ''' </summary>
    Private amountDueField As Single

    Private amountDueFieldSpecified As Boolean

    '''<remarks/>
    Public Property servLoc() As String
        Get
            Return Me.servLocField
        End Get
        Set(ByVal value As String)
            Me.servLocField = value
        End Set
    End Property

    '''<remarks/>
    Public Property custID() As String
        Get
            Return Me.custIDField
        End Get
        Set(ByVal value As String)
            Me.custIDField = value
        End Set
    End Property

    '''<remarks/>
    Public Property gridLocation() As String
        Get
            Return Me.gridLocationField
        End Get
        Set(ByVal value As String)
            Me.gridLocationField = value
        End Set
    End Property

    '''<remarks/>
    Public Property accountNumber() As String
        Get
            Return Me.accountNumberField
        End Get
        Set(ByVal value As String)
            Me.accountNumberField = value
        End Set
    End Property

    '''<remarks/>
    Public Property meterID() As String
        Get
            Return Me.meterIDField
        End Get
        Set(ByVal value As String)
            Me.meterIDField = value
        End Set
    End Property

    '''<remarks/>
    Public Property loadActionCode() As loadActionCode
        Get
            Return Me.loadActionCodeField
        End Get
        Set(ByVal value As loadActionCode)
            ' Setting loadActionCode leaves loadActionCodeSpecified unchanged.
            Me.loadActionCodeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property loadActionCodeSpecified() As Boolean
        Get
            Return Me.loadActionCodeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.loadActionCodeFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property powerLimitationValue() As Single
        Get
            Return Me.powerLimitationValueField
        End Get
        Set(ByVal value As Single)
            ' powerLimitationValue = 50 is written only with powerLimitationValueSpecified = True.
            ' powerLimitationUnits needs its own flag set separately.
            Me.powerLimitationValueField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property powerLimitationValueSpecified() As Boolean
        Get
            Return Me.powerLimitationValueFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.powerLimitationValueFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property powerLimitationUnits() As powerLimitationUnits
        Get
            Return Me.powerLimitationUnitsField
        End Get
        Set(ByVal value As powerLimitationUnits)
            Me.powerLimitationUnitsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property powerLimitationUnitsSpecified() As Boolean
        Get
            Return Me.powerLimitationUnitsFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.powerLimitationUnitsFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property reasonCode() As reasonCode
        Get
            Return Me.reasonCodeField
        End Get
        Set(ByVal value As reasonCode)
            ' Assigning reasonCode alone emits nothing until reasonCodeSpecified is True.
            Me.reasonCodeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property reasonCodeSpecified() As Boolean
        Get
            Return Me.reasonCodeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.reasonCodeFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property amountDue() As Single
        Get
            Return Me.amountDueField
        End Get
        Set(ByVal value As Single)
            ' With amountDueSpecified False, a stored amount is not sent, and a reader would see
            ' 0.
            Me.amountDueField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property amountDueSpecified() As Boolean
        Get
            Return Me.amountDueFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.amountDueFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Events logged for one meter, identified by the meterID string.
''' </summary>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(Namespace:="http://www.multispeak.org/Version_3.0")> _
Public Class historyLog
    Inherits mspObject

    Private meterIDField As String

    ''' <summary>
    ''' The brackets in [event] escape the Visual Basic keyword Event, letting a type of that name
    ''' be used. The eventList wrapper is omitted when this is Nothing.
    ''' </summary>
    Private eventListField() As [event]

    '''<remarks/>
    Public Property meterID() As String
        Get
            Return Me.meterIDField
        End Get
        Set(ByVal value As String)
            Me.meterIDField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItem(IsNullable:=False)> _
    Public Property eventList() As [event]()
        Get
            Return Me.eventListField
        End Get
        Set(ByVal value As [event]())
            ' Stores the array reference, not a copy.
            Me.eventListField = value
        End Set
    End Property
End Class

''' <summary>
''' A timesheet grouping a timePeriod with lists of employee time records and jobs worked. Each list
''' is omitted when Nothing, and Nothing entries inside it are skipped.
''' </summary>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(Namespace:="http://www.multispeak.org/Version_3.0")> _
Public Class timesheet
    Inherits mspObject

    ''' <summary>
    ''' timePeriod is a reference type, so Nothing leaves out the element with no Specified flag
    ''' needed.
    ''' </summary>
    Private timePeriodField As timePeriod

    Private employeeTimeRecordListField() As employeeTimeRecord

    Private jobWorkedListField() As jobWorked

    '''<remarks/>
    Public Property timePeriod() As timePeriod
        Get
            Return Me.timePeriodField
        End Get
        Set(ByVal value As timePeriod)
            Me.timePeriodField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItem(IsNullable:=False)> _
    Public Property employeeTimeRecordList() As employeeTimeRecord()
        Get
            Return Me.employeeTimeRecordListField
        End Get
        Set(ByVal value As employeeTimeRecord())
            Me.employeeTimeRecordListField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItem(IsNullable:=False)> _
    Public Property jobWorkedList() As jobWorked()
        Get
            Return Me.jobWorkedListField
        End Get
        Set(ByVal value As jobWorked())
            Me.jobWorkedListField = value
        End Set
    End Property
End Class

''' <summary>
''' One employee's hours inside a timesheet. It is also registered on mspObject, so it can appear
''' wherever that base type is expected.
''' </summary>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(Namespace:="http://www.multispeak.org/Version_3.0")> _
Public Class employeeTimeRecord
    Inherits mspObject

    Private employeeIDField As String

    Private employeeNameField As String

    ''' <summary>
    ''' hoursWorked is a String, so no numeric parsing or range check happens. A value such as "7.5"
    ''' or any other text passes through unchanged.
    ''' </summary>
    Private hoursWorkedField As String

    '''<remarks/>
    Public Property employeeID() As String
        Get
            Return Me.employeeIDField
        End Get
        Set(ByVal value As String)
            Me.employeeIDField = value
        End Set
    End Property

    '''<remarks/>
    Public Property employeeName() As String
        Get
            Return Me.employeeNameField
        End Get
        Set(ByVal value As String)
            Me.employeeNameField = value
        End Set
    End Property

    '''<remarks/>
    Public Property hoursWorked() As String
        Get
            Return Me.hoursWorkedField
        End Get
        Set(ByVal value As String)
            Me.hoursWorkedField = value
        End Set
    End Property
End Class

''' <summary>
''' Background map graphics split into four lists: annotation, point and line features, plus graphic
''' symbols. Each list is written in its own wrapper element and omitted when Nothing.
''' </summary>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.8.4084.0"), _
System.Diagnostics.DebuggerStepThrough(), _
System.ComponentModel.DesignerCategory("code"), _
System.Xml.Serialization.XmlType(Namespace:="http://www.multispeak.org/Version_3.0")> _
Public Class backgroundGraphics
    Inherits mspObject

    Private genericAnnotationFeatureListField() As genericAnnotationFeature

    Private genericPointFeatureListField() As genericPointFeature

    Private genericLineFeatureListField() As genericLineFeature

    ''' <summary>
    ''' graphicSymbol items may also be reached through other objects. The array is held by
    ''' reference, so shared items are not copied.
    ''' </summary>
    Private graphicSymbolListField() As graphicSymbol

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItem(IsNullable:=False)> _
    Public Property genericAnnotationFeatureList() As genericAnnotationFeature()
        Get
            Return Me.genericAnnotationFeatureListField
        End Get
        Set(ByVal value As genericAnnotationFeature())
            Me.genericAnnotationFeatureListField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItem(IsNullable:=False)> _
    Public Property genericPointFeatureList() As genericPointFeature()
        Get
            Return Me.genericPointFeatureListField
        End Get
        Set(ByVal value As genericPointFeature())
            Me.genericPointFeatureListField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItem(IsNullable:=False)> _
    Public Property genericLineFeatureList() As genericLineFeature()
        Get
            Return Me.genericLineFeatureListField
        End Get
        Set(ByVal value As genericLineFeature())
            Me.genericLineFeatureListField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItem(IsNullable:=False)> _
    Public Property graphicSymbolList() As graphicSymbol()
        Get
            Return Me.graphicSymbolListField
        End Get
        Set(ByVal value As graphicSymbol())
            ' Replaces the stored symbol array with the caller's reference. Nothing removes the
            ' graphicSymbolList wrapper from later output.
            Me.graphicSymbolListField = value
        End Set
    End Property
End Class
End Namespace
