' Defines data classes that an XmlSerializer maps to and from elements of one XML schema
' namespace. They cover meter readings and their registers, source and display settings, usage and
' measurement values, outage callback customers, affected meters, load-control customers and pick
' lists. Every property reads or writes one private field with no checks, so any value is stored
' as given. The classes link by containment: meterReading holds registers arrays of cumDemand,
' flowDemand and other items, and source holds a transformerRatio and a displayFormat. Optional
' value-type members pair with an xxxSpecified Boolean that decides whether the serializer writes
' them.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace OD_OA

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
Partial Public Class cumDemand
    
    ''' <summary>
    ''' Starts at 0 to match the DefaultValue on sourceID. A new cumDemand therefore serializes
    ''' without a sourceID attribute, because the serializer omits the attribute whenever the value
    ''' equals the default. When reading a document that has no sourceID attribute, this initial 0
    ''' is left in place.
    ''' </summary>
    Private sourceIDField As UInteger = 0
    
    ''' <summary>
    ''' Starts at the max member, which is also the DefaultValue on cumDemandType. The attribute is
    ''' written only for another member, and a document without the attribute reads back as max.
    ''' </summary>
    Private cumDemandTypeField As cumDemandType = ElvaRen.OD_OA.cumDemandType.max
    
    ''' <summary>
    ''' Holds the element's text content rather than a child element, because Value carries XmlText.
    ''' A cumDemand with sourceID 3 and value 12.5 becomes one cumDemand element: its attributes
    ''' carry the 3 and the type, and its text is 12.5.
    ''' </summary>
    Private valueField As Double
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(GetType(UInteger), "0")>  _
    Public Property sourceID() As UInteger
        Get
            Return Me.sourceIDField
        End Get
        Set
            ' No range check: any UInteger from 0 through 4294967295 is kept. Storing 0 makes the
            ' serializer drop the attribute, because 0 equals the declared default.
            Me.sourceIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(ElvaRen.OD_OA.cumDemandType.max)>  _
    Public Property cumDemandType() As cumDemandType
        Get
            Return Me.cumDemandTypeField
        End Get
        Set
            ' Assigning max, the declared default, suppresses the cumDemandType attribute on
            ' output; any other member is written by name.
            Me.cumDemandTypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As Double
        Get
            ' Always written, because there is neither a DefaultValue nor a Specified flag for it;
            ' an instance whose value was never set yields the text 0.
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
Partial Public Class flowDemand
    
    ''' <summary>
    ''' Works like cumDemand's sourceID. The initial 0 matches the DefaultValue, so a zero sourceID
    ''' is never written. A missing attribute reads back as 0.
    ''' </summary>
    Private sourceIDField As UInteger = 0
    
    ''' <summary>
    ''' Starts at the max member of flowDemandType, the same member named by the DefaultValue on
    ''' flowDemandType, so the attribute appears only for other members.
    ''' </summary>
    Private flowDemandTypeField As flowDemandType = ElvaRen.OD_OA.flowDemandType.max
    
    ''' <summary>
    ''' Starts at 1 to match the DefaultValue of 1 on occurrence, so occurrence 1 is never written
    ''' and a missing attribute reads back as 1. Values 0 and 2 through 255 are written; Byte allows
    ''' nothing outside that range.
    ''' </summary>
    Private occurrenceField As Byte = 1
    
    ''' <summary>
    ''' Written as an xs:dateTime attribute only while dateTimeFieldSpecified is True. When the
    ''' attribute is absent on reading, this stays at Date.MinValue.
    ''' </summary>
    Private dateTimeField As Date
    
    ''' <summary>
    ''' Backs dateTimeSpecified. The serializer pairs a member with the Boolean property named after
    ''' it plus Specified: on writing, it emits dateTime only when this is True, and on reading, it
    ''' sets this True when the attribute was present. Assigning dateTime alone leaves this False,
    ''' so the timestamp is dropped from the output.
    ''' </summary>
    Private dateTimeFieldSpecified As Boolean
    
    ''' <summary>
    ''' Text content, as in cumDemand, and written even when it is 0.
    ''' </summary>
    Private valueField As Double
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(GetType(UInteger), "0")>  _
    Public Property sourceID() As UInteger
        Get
            Return Me.sourceIDField
        End Get
        Set
            Me.sourceIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(ElvaRen.OD_OA.flowDemandType.max)>  _
    Public Property flowDemandType() As flowDemandType
        Get
            Return Me.flowDemandTypeField
        End Get
        Set
            Me.flowDemandTypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(),  _
     System.ComponentModel.DefaultValueAttribute(GetType(Byte), "1")>  _
    Public Property occurrence() As Byte
        Get
            Return Me.occurrenceField
        End Get
        Set
            Me.occurrenceField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property dateTime() As Date
        Get
            Return Me.dateTimeField
        End Get
        Set
            ' Leaves dateTimeSpecified untouched; a caller that wants the timestamp sent sets both
            ' properties.
            Me.dateTimeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property dateTimeSpecified() As Boolean
        Get
            ' XmlIgnore keeps the flag itself out of the XML; it only switches the dateTime
            ' attribute on or off.
            Return Me.dateTimeFieldSpecified
        End Get
        Set
            Me.dateTimeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As Double
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
Partial Public Class registers
    
    ''' <summary>
    ''' Holds an ordered, mixed list of register values. The runtime type of each entry picks its
    ''' element name from the four XmlElement mappings on Items, so a flowDemand entry is written as
    ''' a demand element. On reading, the element name picks the type. The array is flattened: the
    ''' entries are written directly under the registers element, in array order, with no wrapper.
    ''' </summary>
    Private itemsField() As Object
    
    ''' <summary>
    ''' An optional tier attribute. It is written only while tierFieldSpecified is True, so tier 0
    ''' can be sent by setting the flag, while a nonzero tier is omitted when the flag is False.
    ''' </summary>
    Private tierField As UInteger
    
    ''' <summary>
    ''' Set True by the reader when a tier attribute is present. Without that attribute, tierField
    ''' stays 0, and only this flag tells an absent tier apart from an explicit 0.
    ''' </summary>
    Private tierFieldSpecified As Boolean
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("coincidentalValue", GetType(coincidentalValue)),  _
     System.Xml.Serialization.XmlElementAttribute("cumDemand", GetType(cumDemand)),  _
     System.Xml.Serialization.XmlElementAttribute("demand", GetType(flowDemand)),  _
     System.Xml.Serialization.XmlElementAttribute("summation", GetType(summation))>  _
    Public Property Items() As Object()
        Get
            ' Returns the stored array reference itself, so changes a caller makes to its entries
            ' appear in the next serialization.
            Return Me.itemsField
        End Get
        Set
            ' An entry whose type is none of the four mapped types makes serialization fail with
            ' an InvalidOperationException. Nothing leaves the whole item list out of the output.
            Me.itemsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property tier() As UInteger
        Get
            Return Me.tierField
        End Get
        Set
            Me.tierField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property tierSpecified() As Boolean
        Get
            Return Me.tierFieldSpecified
        End Get
        Set
            Me.tierFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
Partial Public Class meterReading
    
    ''' <summary>
    ''' Both identifiers are plain child elements, since no XML attribute mapping is applied to
    ''' meterID or meterNo. A Nothing string omits its element, while an empty string still writes
    ''' an empty one.
    ''' </summary>
    Private meterIDField As String
    
    Private meterNoField As String
    
    ''' <summary>
    ''' dateTime, acquisitionTime, season and numberOfResets are value types that cannot be Nothing.
    ''' Each therefore needs its Specified companion to tell the serializer whether to write it.
    ''' </summary>
    Private dateTimeField As Date
    
    Private dateTimeFieldSpecified As Boolean
    
    ''' <summary>
    ''' Independent of dateTime: nothing here relates or orders the two times, so any pair is
    ''' accepted.
    ''' </summary>
    Private acquisitionTimeField As Date
    
    Private acquisitionTimeFieldSpecified As Boolean
    
    ''' <summary>
    ''' Byte, so season runs from 0 through 255. It is written only when seasonFieldSpecified is
    ''' True, which lets season 0 be sent deliberately.
    ''' </summary>
    Private seasonField As Byte
    
    Private seasonFieldSpecified As Boolean
    
    ''' <summary>
    ''' A UInteger count that is never incremented here. It is written only when
    ''' numberOfResetsFieldSpecified is True.
    ''' </summary>
    Private numberOfResetsField As UInteger
    
    Private numberOfResetsFieldSpecified As Boolean
    
    ''' <summary>
    ''' Flattened by XmlElement("status"): each entry becomes its own status element directly under
    ''' meterReading, with no wrapper. An empty or Nothing array writes no status element.
    ''' </summary>
    Private statusField() As readingStatus
    
    ''' <summary>
    ''' Uses the same flattened layout as status, repeating one registers element per entry. Each
    ''' entry carries its own tier attribute and its own mixed item list.
    ''' </summary>
    Private registersField() As registers
    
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
    Public Property meterNo() As String
        Get
            Return Me.meterNoField
        End Get
        Set
            Me.meterNoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property dateTime() As Date
        Get
            Return Me.dateTimeField
        End Get
        Set
            Me.dateTimeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property dateTimeSpecified() As Boolean
        Get
            Return Me.dateTimeFieldSpecified
        End Get
        Set
            Me.dateTimeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property acquisitionTime() As Date
        Get
            Return Me.acquisitionTimeField
        End Get
        Set
            Me.acquisitionTimeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property acquisitionTimeSpecified() As Boolean
        Get
            Return Me.acquisitionTimeFieldSpecified
        End Get
        Set
            Me.acquisitionTimeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property season() As Byte
        Get
            Return Me.seasonField
        End Get
        Set
            Me.seasonField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property seasonSpecified() As Boolean
        Get
            Return Me.seasonFieldSpecified
        End Get
        Set
            Me.seasonFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property numberOfResets() As UInteger
        Get
            Return Me.numberOfResetsField
        End Get
        Set
            Me.numberOfResetsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property numberOfResetsSpecified() As Boolean
        Get
            Return Me.numberOfResetsFieldSpecified
        End Get
        Set
            Me.numberOfResetsFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("status")>  _
    Public Property status() As readingStatus()
        Get
            Return Me.statusField
        End Get
        Set
            ' Stores the caller's array reference as is, with no copy and no check on null
            ' entries.
            Me.statusField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("registers")>  _
    Public Property registers() As registers()
        Get
            Return Me.registersField
        End Get
        Set
            ' Stores the caller's array reference; each registers entry is serialized in array
            ' order.
            Me.registersField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
Partial Public Class displayFormat
    
    ''' <summary>
    ''' supressLeadingZero, numberOfDigits and precision each pair with a Specified flag. A Boolean
    ''' False or a Byte 0 is written only when its flag is True, so an unset setting stays distinct
    ''' from an explicit False or 0.
    ''' </summary>
    Private supressLeadingZeroField As Boolean
    
    Private supressLeadingZeroFieldSpecified As Boolean
    
    ''' <summary>
    ''' Byte range 0 through 255. Nothing here checks numberOfDigits against precision, so a
    ''' precision larger than the digit count is stored as given.
    ''' </summary>
    Private numberOfDigitsField As Byte
    
    Private numberOfDigitsFieldSpecified As Boolean
    
    Private precisionField As Byte
    
    Private precisionFieldSpecified As Boolean
    
    ''' <summary>
    ''' Starts at 1 to match DefaultValue(CDbl(1)), so a multiplier of exactly 1 is never written
    ''' and a missing element reads back as 1. Any other value is written, including 0, for example
    ''' 2.5. The default stands in for a Specified flag, which this member lacks.
    ''' </summary>
    Private displayMultiplierField As Double = 1
    
    '''<remarks/>
    Public Property supressLeadingZero() As Boolean
        Get
            Return Me.supressLeadingZeroField
        End Get
        Set
            Me.supressLeadingZeroField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property supressLeadingZeroSpecified() As Boolean
        Get
            Return Me.supressLeadingZeroFieldSpecified
        End Get
        Set
            Me.supressLeadingZeroFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property numberOfDigits() As Byte
        Get
            Return Me.numberOfDigitsField
        End Get
        Set
            Me.numberOfDigitsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property numberOfDigitsSpecified() As Boolean
        Get
            Return Me.numberOfDigitsFieldSpecified
        End Get
        Set
            Me.numberOfDigitsFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property precision() As Byte
        Get
            Return Me.precisionField
        End Get
        Set
            Me.precisionField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property precisionSpecified() As Boolean
        Get
            Return Me.precisionFieldSpecified
        End Get
        Set
            Me.precisionFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    <System.ComponentModel.DefaultValueAttribute(CDbl(1))>  _
    Public Property displayMultiplier() As Double
        Get
            Return Me.displayMultiplierField
        End Get
        Set
            ' The default comparison is on the exact Double value: assigning 1 suppresses the
            ' element, but 1.0000001 is written.
            Me.displayMultiplierField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
Partial Public Class source
    
    ''' <summary>
    ''' Unlike cumDemand and flowDemand, where sourceID relies on DefaultValue 0, here every
    ''' value-type member has its own Specified flag. sourceID 0 is therefore written whenever
    ''' sourceIDFieldSpecified is True.
    ''' </summary>
    Private sourceIDField As UInteger
    
    Private sourceIDFieldSpecified As Boolean
    
    ''' <summary>
    ''' An unset enum field holds the enum's zero value, but it is written only when
    ''' quantityTypeFieldSpecified is True, so that value is never sent by accident.
    ''' </summary>
    Private quantityTypeField As quantityType
    
    Private quantityTypeFieldSpecified As Boolean
    
    Private uomField As uom
    
    Private uomFieldSpecified As Boolean
    
    ''' <summary>
    ''' The same accountability enum type also backs measurementType.quadrant.
    ''' </summary>
    Private accountabilityField As accountability
    
    Private accountabilityFieldSpecified As Boolean
    
    ''' <summary>
    ''' Typed as phaseAssociation, a different enum from the phaseCd used by measurementType.phase,
    ''' so the two phase members are not assignable to each other without conversion.
    ''' </summary>
    Private phaseField As phaseAssociation
    
    Private phaseFieldSpecified As Boolean
    
    ''' <summary>
    ''' A String here, while measurementType stores harmonic as a Long. Nothing alone omits the
    ''' element, and any text is accepted unparsed.
    ''' </summary>
    Private harmonicField As String
    
    ''' <summary>
    ''' Nested objects are reference types, so they need no Specified flag: Nothing omits the child
    ''' element. When one is set, its own flags decide which of its children appear, so a
    ''' transformerRatio with every flag False still writes an empty element.
    ''' </summary>
    Private transformerRatioField As transformerRatio
    
    ''' <summary>
    ''' Written as a nested displayFormat element when not Nothing. Its displayMultiplier of 1 is
    ''' omitted there by that member's DefaultValue.
    ''' </summary>
    Private displayFormatField As displayFormat
    
    ''' <summary>
    ''' Written only when multiplierAppliedFieldSpecified is True, so False can be sent explicitly
    ''' or left out.
    ''' </summary>
    Private multiplierAppliedField As Boolean
    
    Private multiplierAppliedFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property sourceID() As UInteger
        Get
            Return Me.sourceIDField
        End Get
        Set
            Me.sourceIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property sourceIDSpecified() As Boolean
        Get
            Return Me.sourceIDFieldSpecified
        End Get
        Set
            Me.sourceIDFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property quantityType() As quantityType
        Get
            Return Me.quantityTypeField
        End Get
        Set
            Me.quantityTypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property quantityTypeSpecified() As Boolean
        Get
            Return Me.quantityTypeFieldSpecified
        End Get
        Set
            Me.quantityTypeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property uom() As uom
        Get
            Return Me.uomField
        End Get
        Set
            Me.uomField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property uomSpecified() As Boolean
        Get
            Return Me.uomFieldSpecified
        End Get
        Set
            Me.uomFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property accountability() As accountability
        Get
            Return Me.accountabilityField
        End Get
        Set
            Me.accountabilityField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property accountabilitySpecified() As Boolean
        Get
            Return Me.accountabilityFieldSpecified
        End Get
        Set
            Me.accountabilityFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property phase() As phaseAssociation
        Get
            Return Me.phaseField
        End Get
        Set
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
    Public Property harmonic() As String
        Get
            Return Me.harmonicField
        End Get
        Set
            Me.harmonicField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property transformerRatio() As transformerRatio
        Get
            Return Me.transformerRatioField
        End Get
        Set
            Me.transformerRatioField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property displayFormat() As displayFormat
        Get
            Return Me.displayFormatField
        End Get
        Set
            Me.displayFormatField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property multiplierApplied() As Boolean
        Get
            Return Me.multiplierAppliedField
        End Get
        Set
            Me.multiplierAppliedField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property multiplierAppliedSpecified() As Boolean
        Get
            Return Me.multiplierAppliedFieldSpecified
        End Get
        Set
            Me.multiplierAppliedFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
Partial Public Class transformerRatio
    
    ''' <summary>
    ''' applied, ct and pt are all optional. Each is written only when its Specified flag is True,
    ''' so a Double 0 for ct or pt can be sent deliberately rather than read as absent.
    ''' </summary>
    Private appliedField As Boolean
    
    Private appliedFieldSpecified As Boolean
    
    ''' <summary>
    ''' Nothing checks for zero, negative or NaN here; the Double is stored as given and written as
    ''' xs:double.
    ''' </summary>
    Private ctField As Double
    
    Private ctFieldSpecified As Boolean
    
    ''' <summary>
    ''' Kept apart from ct with its own flag, so either may be sent alone.
    ''' </summary>
    Private ptField As Double
    
    Private ptFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property applied() As Boolean
        Get
            Return Me.appliedField
        End Get
        Set
            Me.appliedField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property appliedSpecified() As Boolean
        Get
            Return Me.appliedFieldSpecified
        End Get
        Set
            Me.appliedFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ct() As Double
        Get
            Return Me.ctField
        End Get
        Set
            Me.ctField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ctSpecified() As Boolean
        Get
            Return Me.ctFieldSpecified
        End Get
        Set
            Me.ctFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property pt() As Double
        Get
            Return Me.ptField
        End Get
        Set
            Me.ptField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ptSpecified() As Boolean
        Get
            Return Me.ptFieldSpecified
        End Get
        Set
            Me.ptFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
Partial Public Class usageInstance
    
    ''' <summary>
    ''' A single nested object, written as one child element when not Nothing.
    ''' </summary>
    Private extensionsField As extensions
    
    ''' <summary>
    ''' Unlike the flattened arrays in meterReading, XmlArrayItem makes this a wrapped list: one
    ''' extensionsList element holds one child per entry. IsNullable False means Nothing entries are
    ''' not written as nil elements.
    ''' </summary>
    Private extensionsListField() As extensionsItem
    
    Private dateTimeField As Date
    
    Private dateTimeFieldSpecified As Boolean
    
    ''' <summary>
    ''' Kept as a String because DataType integer maps to xs:integer, whose range is unbounded. The
    ''' serializer carries the text, and nothing in this class parses or range-checks it.
    ''' </summary>
    Private monthNumberField As String
    
    ''' <summary>
    ''' Single keeps about seven significant digits, so large usage totals can lose their lowest
    ''' digits. It is written only when valueFieldSpecified is True.
    ''' </summary>
    Private valueField As Single
    
    Private valueFieldSpecified As Boolean
    
    Private uomField As uom
    
    Private uomFieldSpecified As Boolean
    
    ''' <summary>
    ''' Like monthNumber, an xs:integer held as text, so callers parse it themselves. Nothing omits
    ''' the element.
    ''' </summary>
    Private useDaysField As String
    
    ''' <summary>
    ''' Written only when qualityFieldSpecified is True; otherwise the enum's zero value stays
    ''' unsent.
    ''' </summary>
    Private qualityField As qualityDescription
    
    Private qualityFieldSpecified As Boolean
    
    ''' <summary>
    ''' Written only with its flag set. Nothing here applies the prefix to value, so the stored
    ''' number stays as given.
    ''' </summary>
    Private unitPrefixField As unitPrefix
    
    Private unitPrefixFieldSpecified As Boolean
    
    ''' <summary>
    ''' A plain String element, omitted when Nothing.
    ''' </summary>
    Private rateField As String
    
    '''<remarks/>
    Public Property extensions() As extensions
        Get
            Return Me.extensionsField
        End Get
        Set
            Me.extensionsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
    Public Property extensionsList() As extensionsItem()
        Get
            Return Me.extensionsListField
        End Get
        Set
            Me.extensionsListField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property dateTime() As Date
        Get
            Return Me.dateTimeField
        End Get
        Set
            Me.dateTimeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property dateTimeSpecified() As Boolean
        Get
            Return Me.dateTimeFieldSpecified
        End Get
        Set
            Me.dateTimeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property monthNumber() As String
        Get
            Return Me.monthNumberField
        End Get
        Set
            Me.monthNumberField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property value() As Single
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property valueSpecified() As Boolean
        Get
            Return Me.valueFieldSpecified
        End Get
        Set
            ' Only switches output of value; assigning value leaves this flag unchanged.
            Me.valueFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property uom() As uom
        Get
            Return Me.uomField
        End Get
        Set
            Me.uomField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property uomSpecified() As Boolean
        Get
            Return Me.uomFieldSpecified
        End Get
        Set
            Me.uomFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property useDays() As String
        Get
            Return Me.useDaysField
        End Get
        Set
            Me.useDaysField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property quality() As qualityDescription
        Get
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
            Return Me.qualityFieldSpecified
        End Get
        Set
            Me.qualityFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property unitPrefix() As unitPrefix
        Get
            Return Me.unitPrefixField
        End Get
        Set
            Me.unitPrefixField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property unitPrefixSpecified() As Boolean
        Get
            Return Me.unitPrefixFieldSpecified
        End Get
        Set
            Me.unitPrefixFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property rate() As String
        Get
            Return Me.rateField
        End Get
        Set
            Me.rateField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
Partial Public Class outageCustomerTimeToCall
    
    ''' <summary>
    ''' Start and end are independent optional Dates. Nothing checks that endTime follows startTime,
    ''' and either may be sent alone by setting only its flag.
    ''' </summary>
    Private startTimeField As Date
    
    Private startTimeFieldSpecified As Boolean
    
    Private endTimeField As Date
    
    Private endTimeFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property startTime() As Date
        Get
            Return Me.startTimeField
        End Get
        Set
            Me.startTimeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property startTimeSpecified() As Boolean
        Get
            Return Me.startTimeFieldSpecified
        End Get
        Set
            Me.startTimeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property endTime() As Date
        Get
            Return Me.endTimeField
        End Get
        Set
            Me.endTimeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property endTimeSpecified() As Boolean
        Get
            Return Me.endTimeFieldSpecified
        End Get
        Set
            Me.endTimeFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
Partial Public Class outageCustomer
    
    ''' <summary>
    ''' Identifier, phone and contact-name members are Strings written as child elements. Nothing
    ''' omits an element, while an empty string still writes an empty one.
    ''' </summary>
    Private custIDField As String
    
    Private callBackACField As String
    
    Private callBackPhoneField As String
    
    ''' <summary>
    ''' Nested window object. Nothing omits the element, and when set, its own Specified flags
    ''' choose which times appear.
    ''' </summary>
    Private timeToCallField As outageCustomerTimeToCall
    
    ''' <summary>
    ''' Written only when callBackFlagFieldSpecified is True, so an explicit False can be sent.
    ''' </summary>
    Private callBackFlagField As Boolean
    
    Private callBackFlagFieldSpecified As Boolean
    
    Private callBackContactFirstNameField As String
    
    Private callBackContactLastNameField As String
    
    Private callBackContactMNameField As String
    
    ''' <summary>
    ''' Enum written only when its flag is True. Nothing ties it to callBackCompletedTime or
    ''' callBackFlag, so any combination is accepted.
    ''' </summary>
    Private callBackStatusField As callBackStatus
    
    Private callBackStatusFieldSpecified As Boolean
    
    ''' <summary>
    ''' Optional Date; it stays at Date.MinValue after reading when the element is absent.
    ''' </summary>
    Private callBackCompletedTimeField As Date
    
    Private callBackCompletedTimeFieldSpecified As Boolean
    
    ''' <summary>
    ''' Enum written only when callBackTypeFieldSpecified is True.
    ''' </summary>
    Private callBackTypeField As callBackType
    
    Private callBackTypeFieldSpecified As Boolean
    
    ''' <summary>
    ''' callRecordID and outageEventID are plain Strings, stored without any check that they refer
    ''' to existing records.
    ''' </summary>
    Private callRecordIDField As String
    
    Private outageEventIDField As String
    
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
    Public Property callBackAC() As String
        Get
            Return Me.callBackACField
        End Get
        Set
            Me.callBackACField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property callBackPhone() As String
        Get
            Return Me.callBackPhoneField
        End Get
        Set
            Me.callBackPhoneField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property timeToCall() As outageCustomerTimeToCall
        Get
            Return Me.timeToCallField
        End Get
        Set
            Me.timeToCallField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property callBackFlag() As Boolean
        Get
            Return Me.callBackFlagField
        End Get
        Set
            Me.callBackFlagField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property callBackFlagSpecified() As Boolean
        Get
            Return Me.callBackFlagFieldSpecified
        End Get
        Set
            Me.callBackFlagFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property callBackContactFirstName() As String
        Get
            Return Me.callBackContactFirstNameField
        End Get
        Set
            Me.callBackContactFirstNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property callBackContactLastName() As String
        Get
            Return Me.callBackContactLastNameField
        End Get
        Set
            Me.callBackContactLastNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property callBackContactMName() As String
        Get
            Return Me.callBackContactMNameField
        End Get
        Set
            Me.callBackContactMNameField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property callBackStatus() As callBackStatus
        Get
            Return Me.callBackStatusField
        End Get
        Set
            Me.callBackStatusField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property callBackStatusSpecified() As Boolean
        Get
            Return Me.callBackStatusFieldSpecified
        End Get
        Set
            Me.callBackStatusFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property callBackCompletedTime() As Date
        Get
            Return Me.callBackCompletedTimeField
        End Get
        Set
            Me.callBackCompletedTimeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property callBackCompletedTimeSpecified() As Boolean
        Get
            Return Me.callBackCompletedTimeFieldSpecified
        End Get
        Set
            Me.callBackCompletedTimeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property callBackType() As callBackType
        Get
            Return Me.callBackTypeField
        End Get
        Set
            Me.callBackTypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property callBackTypeSpecified() As Boolean
        Get
            Return Me.callBackTypeFieldSpecified
        End Get
        Set
            Me.callBackTypeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property callRecordID() As String
        Get
            Return Me.callRecordIDField
        End Get
        Set
            Me.callRecordIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property outageEventID() As String
        Get
            Return Me.outageEventIDField
        End Get
        Set
            Me.outageEventIDField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
Partial Public Class measurementType
    
    ''' <summary>
    ''' Every member here has a Specified flag, so a newly built measurementType serializes as an
    ''' empty element until flags are set.
    ''' </summary>
    Private dateTimeField As Date
    
    Private dateTimeFieldSpecified As Boolean
    
    ''' <summary>
    ''' Single precision, written only when valueFieldSpecified is True, so 0 can be sent
    ''' deliberately.
    ''' </summary>
    Private valueField As Single
    
    Private valueFieldSpecified As Boolean
    
    Private uomField As uom
    
    Private uomFieldSpecified As Boolean
    
    Private qualityField As qualityDescription
    
    Private qualityFieldSpecified As Boolean
    
    ''' <summary>
    ''' Written only when timeSpanFieldSpecified is True, independently of stopTime and
    ''' durationDescription.
    ''' </summary>
    Private timeSpanField As timeSpan
    
    Private timeSpanFieldSpecified As Boolean
    
    ''' <summary>
    ''' Nothing checks that stopTime follows dateTime; each is written only with its own flag.
    ''' </summary>
    Private stopTimeField As Date
    
    Private stopTimeFieldSpecified As Boolean
    
    Private durationDescriptionField As durationDescription
    
    Private durationDescriptionFieldSpecified As Boolean
    
    Private unitPrefixField As unitPrefix
    
    Private unitPrefixFieldSpecified As Boolean
    
    ''' <summary>
    ''' Uses the same accountability enum as source.accountability, under the element name quadrant.
    ''' </summary>
    Private quadrantField As accountability
    
    Private quadrantFieldSpecified As Boolean
    
    ''' <summary>
    ''' Typed as phaseCd, not the phaseAssociation used in source.
    ''' </summary>
    Private phaseField As phaseCd
    
    Private phaseFieldSpecified As Boolean
    
    ''' <summary>
    ''' Long here, while source keeps harmonic as a String. It is written only when
    ''' harmonicFieldSpecified is True, so harmonic 0 can be sent.
    ''' </summary>
    Private harmonicField As Long
    
    Private harmonicFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property dateTime() As Date
        Get
            Return Me.dateTimeField
        End Get
        Set
            Me.dateTimeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property dateTimeSpecified() As Boolean
        Get
            Return Me.dateTimeFieldSpecified
        End Get
        Set
            Me.dateTimeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property value() As Single
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property valueSpecified() As Boolean
        Get
            Return Me.valueFieldSpecified
        End Get
        Set
            Me.valueFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property uom() As uom
        Get
            Return Me.uomField
        End Get
        Set
            Me.uomField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property uomSpecified() As Boolean
        Get
            Return Me.uomFieldSpecified
        End Get
        Set
            Me.uomFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property quality() As qualityDescription
        Get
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
            Return Me.qualityFieldSpecified
        End Get
        Set
            Me.qualityFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property timeSpan() As timeSpan
        Get
            Return Me.timeSpanField
        End Get
        Set
            Me.timeSpanField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property timeSpanSpecified() As Boolean
        Get
            Return Me.timeSpanFieldSpecified
        End Get
        Set
            Me.timeSpanFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property stopTime() As Date
        Get
            Return Me.stopTimeField
        End Get
        Set
            Me.stopTimeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property stopTimeSpecified() As Boolean
        Get
            Return Me.stopTimeFieldSpecified
        End Get
        Set
            Me.stopTimeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property durationDescription() As durationDescription
        Get
            Return Me.durationDescriptionField
        End Get
        Set
            Me.durationDescriptionField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property durationDescriptionSpecified() As Boolean
        Get
            Return Me.durationDescriptionFieldSpecified
        End Get
        Set
            Me.durationDescriptionFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property unitPrefix() As unitPrefix
        Get
            Return Me.unitPrefixField
        End Get
        Set
            Me.unitPrefixField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property unitPrefixSpecified() As Boolean
        Get
            Return Me.unitPrefixFieldSpecified
        End Get
        Set
            Me.unitPrefixFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property quadrant() As accountability
        Get
            Return Me.quadrantField
        End Get
        Set
            Me.quadrantField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property quadrantSpecified() As Boolean
        Get
            Return Me.quadrantFieldSpecified
        End Get
        Set
            Me.quadrantFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property phase() As phaseCd
        Get
            Return Me.phaseField
        End Get
        Set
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
    Public Property harmonic() As Long
        Get
            Return Me.harmonicField
        End Get
        Set
            Me.harmonicField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property harmonicSpecified() As Boolean
        Get
            Return Me.harmonicFieldSpecified
        End Get
        Set
            Me.harmonicFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
Partial Public Class affectedMeter
    
    ''' <summary>
    ''' Two plain Strings with no Specified flags, since both are reference types; Nothing omits the
    ''' element.
    ''' </summary>
    Private meterNoField As String
    
    Private servLocField As String
    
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
    Public Property servLoc() As String
        Get
            Return Me.servLocField
        End Get
        Set
            Me.servLocField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
Partial Public Class CDCustomer
    
    ''' <summary>
    ''' custID, servLoc and meterID are plain String elements, omitted when Nothing, with nothing
    ''' checking that they match one another.
    ''' </summary>
    Private custIDField As String
    
    Private servLocField As String
    
    Private meterIDField As String
    
    ''' <summary>
    ''' The only optional value-type member of CDCustomer. It is written only when
    ''' loadActionCodeFieldSpecified is True.
    ''' </summary>
    Private loadActionCodeField As loadActionCode
    
    Private loadActionCodeFieldSpecified As Boolean
    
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
    Public Property servLoc() As String
        Get
            Return Me.servLocField
        End Get
        Set
            Me.servLocField = value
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
    Public Property loadActionCode() As loadActionCode
        Get
            Return Me.loadActionCodeField
        End Get
        Set
            Me.loadActionCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property loadActionCodeSpecified() As Boolean
        Get
            Return Me.loadActionCodeFieldSpecified
        End Get
        Set
            Me.loadActionCodeFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
Partial Public Class pickListItem
    
    ''' <summary>
    ''' The same extension pair as in usageInstance: one nested object plus a wrapped list whose
    ''' Nothing entries are not written as nil.
    ''' </summary>
    Private extensionsField As extensions
    
    Private extensionsListField() As extensionsItem
    
    ''' <summary>
    ''' A plain String element, omitted when Nothing.
    ''' </summary>
    Private stockNumberField As String
    
    ''' <summary>
    ''' Single, so fractional quantities such as 2.5 are kept. It is written only when
    ''' quantityFieldSpecified is True, and no sign check is made.
    ''' </summary>
    Private quantityField As Single
    
    Private quantityFieldSpecified As Boolean
    
    ''' <summary>
    ''' Enum written only when unitActionFieldSpecified is True.
    ''' </summary>
    Private unitActionField As unitActn
    
    Private unitActionFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property extensions() As extensions
        Get
            Return Me.extensionsField
        End Get
        Set
            Me.extensionsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
    Public Property extensionsList() As extensionsItem()
        Get
            Return Me.extensionsListField
        End Get
        Set
            Me.extensionsListField = value
        End Set
    End Property
    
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
    Public Property quantity() As Single
        Get
            Return Me.quantityField
        End Get
        Set
            Me.quantityField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property quantitySpecified() As Boolean
        Get
            Return Me.quantityFieldSpecified
        End Get
        Set
            Me.quantityFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property unitAction() As unitActn
        Get
            Return Me.unitActionField
        End Get
        Set
            Me.unitActionField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property unitActionSpecified() As Boolean
        Get
            Return Me.unitActionFieldSpecified
        End Get
        Set
            Me.unitActionFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
Partial Public Class pickList
    
    ''' <summary>
    ''' Wrapped and flattened arrays sit side by side here. extensionsList writes one container
    ''' element, while pickListItem entries are written directly inside pickList.
    ''' </summary>
    Private extensionsField As extensions
    
    Private extensionsListField() As extensionsItem
    
    ''' <summary>
    ''' XmlElement("pickListItem") flattens the array, so each entry becomes its own pickListItem
    ''' element with no wrapper. An empty or Nothing array writes none.
    ''' </summary>
    Private pickListItemField() As pickListItem
    
    '''<remarks/>
    Public Property extensions() As extensions
        Get
            Return Me.extensionsField
        End Get
        Set
            Me.extensionsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
    Public Property extensionsList() As extensionsItem()
        Get
            Return Me.extensionsListField
        End Get
        Set
            Me.extensionsListField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("pickListItem")>  _
    Public Property pickListItem() As pickListItem()
        Get
            Return Me.pickListItemField
        End Get
        Set
            ' Stores the caller's array reference; each entry's own Specified flags decide which
            ' of its fields appear.
            Me.pickListItemField = value
        End Set
    End Property
End Class
End Namespace
