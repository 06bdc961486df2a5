' Defines plain data classes that XmlSerializer turns into XML elements and back, in the namespace
' named by each XmlType attribute. They cover switching devices and fuses, switching and other
' banks, electric and connectivity points, stations, back spans, GPS fixes and construction
' assemblies. Every property only reads or writes its private backing field, with no validation or
' conversion, so the serializer writes whatever was assigned. Each value-type member is paired
' with an XmlIgnore'd Boolean ending in Specified, which the serializer checks before writing the
' member and sets when it reads one. XmlInclude lists on the base classes register derived types
' so that a base-typed reference can round-trip. Callers build an object graph, set each value
' together with its flag, and pass the root to an XmlSerializer.
Option Explicit On
Option Strict Off

Imports System.Xml.Serialization

Namespace OD_OA
''' <summary>
''' Concrete switching-device record whose elements follow those inherited from mspObject, in the
''' order the properties below are declared; reordering them changes the XML that is produced. The
''' XmlInclude entries let the serializer accept a recloser, fuse, sectionalizer, breaker or
''' mspOverCurrentDevice wherever an mspSwitchingDevice is declared, and it marks the actual type
''' with xsi:type. A derived type the serializer has not been told about raises an
''' InvalidOperationException when it is met. DebuggerStepThrough makes the debugger step over these
''' accessors instead of into them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mspOverCurrentDevice)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(recloser)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(fuse)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(sectionalizer)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(breaker))>  _
Public Class mspSwitchingDevice
    Inherits mspObject
    
    ''' <summary>
    ''' String members like this one have no Specified partner. Nothing leaves the eaEquipment
    ''' element out when writing, and it is also what remains when the element is missing on read.
    ''' An empty string is still written, as an empty element.
    ''' </summary>
    Private eaEquipmentField As String
    
    Private facilityIDField As String
    
    ''' <summary>
    ''' An Enum field starts at the underlying value 0, so the stored value alone cannot show
    ''' whether phase was ever assigned. The flag declared next carries that information.
    ''' </summary>
    Private phaseField As phaseCd
    
    ''' <summary>
    ''' XmlSerializer pairs any public Boolean named after a member plus Specified with that member.
    ''' While this flag is False the phase element is skipped, and reading a phase element sets it
    ''' to True. For example, assigning phase while leaving this False produces XML with no phase
    ''' element at all.
    ''' </summary>
    Private phaseFieldSpecified As Boolean
    
    Private positionField As position
    
    Private positionFieldSpecified As Boolean
    
    ''' <summary>
    ''' Worked case of the flag rule for numbers: ratedVolt = 7200 with ratedVoltSpecified = True
    ''' writes a ratedVolt element holding 7200. The same value with the flag False writes nothing,
    ''' and reading that XML back leaves ratedVolt at 0 with its flag False.
    ''' </summary>
    Private ratedVoltField As Single
    
    Private ratedVoltFieldSpecified As Boolean
    
    Private operVoltField As Single
    
    Private operVoltFieldSpecified As Boolean
    
    ''' <summary>
    ''' Single keeps roughly seven significant digits. A value such as 600.25 is stored exactly, but
    ''' a longer decimal is rounded to the nearest Single before it is ever written.
    ''' </summary>
    Private maxContAmpField As Single
    
    Private maxContAmpFieldSpecified As Boolean
    
    Private manufacturerField As String
    
    ''' <summary>
    ''' As with phase, only mountingSpecified decides whether this enumeration member appears,
    ''' because the field holds 0 whether or not anyone assigned it.
    ''' </summary>
    Private mountingField As mounting
    
    Private mountingFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property eaEquipment() As String
        Get
            Return Me.eaEquipmentField
        End Get
        Set(value As String)
            Me.eaEquipmentField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property facilityID() As String
        Get
            Return Me.facilityIDField
        End Get
        Set(value As String)
            Me.facilityIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property phase() As phaseCd
        Get
            Return Me.phaseField
        End Get
        Set(value As phaseCd)
            Me.phaseField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property phaseSpecified() As Boolean
        Get
            ' The serializer reads this getter for every instance it writes and calls the setter
            ' below when it reads a phase element. XmlIgnore keeps the flag from being written as
            ' an element of its own.
            Return Me.phaseFieldSpecified
        End Get
        Set(value As Boolean)
            Me.phaseFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property position() As position
        Get
            Return Me.positionField
        End Get
        Set(value As position)
            Me.positionField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property positionSpecified() As Boolean
        Get
            Return Me.positionFieldSpecified
        End Get
        Set(value As Boolean)
            Me.positionFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ratedVolt() As Single
        Get
            Return Me.ratedVoltField
        End Get
        Set(value As Single)
            Me.ratedVoltField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ratedVoltSpecified() As Boolean
        Get
            Return Me.ratedVoltFieldSpecified
        End Get
        Set(value As Boolean)
            Me.ratedVoltFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property operVolt() As Single
        Get
            Return Me.operVoltField
        End Get
        Set(value As Single)
            Me.operVoltField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property operVoltSpecified() As Boolean
        Get
            Return Me.operVoltFieldSpecified
        End Get
        Set(value As Boolean)
            Me.operVoltFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property maxContAmp() As Single
        Get
            Return Me.maxContAmpField
        End Get
        Set(value As Single)
            Me.maxContAmpField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property maxContAmpSpecified() As Boolean
        Get
            Return Me.maxContAmpFieldSpecified
        End Get
        Set(value As Boolean)
            Me.maxContAmpFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property manufacturer() As String
        Get
            Return Me.manufacturerField
        End Get
        Set(value As String)
            Me.manufacturerField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property mounting() As mounting
        Get
            Return Me.mountingField
        End Get
        Set(value As mounting)
            Me.mountingField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property mountingSpecified() As Boolean
        Get
            Return Me.mountingFieldSpecified
        End Get
        Set(value As Boolean)
            Me.mountingFieldSpecified = value
        End Set
    End Property
 
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
Public Class recloser
    Inherits mspOverCurrentDevice
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
Public Class fuse
    Inherits mspOverCurrentDevice
    
    ''' <summary>
    ''' fuse adds one optional numeric element, linkRtg, after everything it inherits through
    ''' mspOverCurrentDevice. recloser, sectionalizer and breaker declare no members, so in the XML
    ''' they differ from their base only by the type name written for them.
    ''' </summary>
    Private linkRtgField As Single
    
    ''' <summary>
    ''' Unless this is set to True, an assigned linkRtg is dropped on write, the same as for the
    ''' numeric members of the switching device above.
    ''' </summary>
    Private linkRtgFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property linkRtg() As Single
        Get
            Return Me.linkRtgField
        End Get
        Set(value As Single)
            Me.linkRtgField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property linkRtgSpecified() As Boolean
        Get
            Return Me.linkRtgFieldSpecified
        End Get
        Set(value As Boolean)
            Me.linkRtgFieldSpecified = value
        End Set
    End Property
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
Public Class sectionalizer
    Inherits mspOverCurrentDevice
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
Public Class breaker
    Inherits mspOverCurrentDevice
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(switchDeviceBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(overcurrentDeviceBank))>  _
Public MustInherit Class mspSwitchingBank
    Inherits mspBankObject
    
    ''' <summary>
    ''' mspSwitchingBank is MustInherit, so the serializer only ever sees it as a concrete subclass,
    ''' such as the switchDeviceBank or overcurrentDeviceBank in its XmlInclude list. Its elements
    ''' come after those of mspBankObject and its bases. For this Boolean, False is a meaningful
    ''' value and also the default, so only isGangedSpecified tells an explicit False apart from an
    ''' absent isGanged element.
    ''' </summary>
    Private isGangedField As Boolean
    
    Private isGangedFieldSpecified As Boolean
    
    ''' <summary>
    ''' An object reference with no flag: leaving it Nothing omits the partner element entirely.
    ''' </summary>
    Private partnerField As objectRef
    
    ''' <summary>
    ''' VB Long is 64-bit, so ldPoint maps to an XML long. Like the other numbers, it is written
    ''' only while ldPointSpecified is True.
    ''' </summary>
    Private ldPointField As Long
    
    Private ldPointFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property isGanged() As Boolean
        Get
            Return Me.isGangedField
        End Get
        Set(value As Boolean)
            Me.isGangedField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property isGangedSpecified() As Boolean
        Get
            Return Me.isGangedFieldSpecified
        End Get
        Set(value As Boolean)
            Me.isGangedFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property partner() As objectRef
        Get
            Return Me.partnerField
        End Get
        Set(value As objectRef)
            Me.partnerField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ldPoint() As Long
        Get
            Return Me.ldPointField
        End Get
        Set(value As Long)
            Me.ldPointField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ldPointSpecified() As Boolean
        Get
            Return Me.ldPointFieldSpecified
        End Get
        Set(value As Boolean)
            Me.ldPointFieldSpecified = value
        End Set
    End Property
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(capacitorBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mspSwitchingBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(switchDeviceBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(overcurrentDeviceBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(transformerBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(regulatorBank))>  _
Public MustInherit Class mspBankObject
    Inherits mspElectricPoint
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(substation)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(fakeNodeSection)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mspMotorGenerator)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(generator)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(motor)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(serviceLocation)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mspBankObject)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(capacitorBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mspSwitchingBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(switchDeviceBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(overcurrentDeviceBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(transformerBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(regulatorBank))>  _
Public MustInherit Class mspElectricPoint
    Inherits mspConnectivityPoint
    
    ''' <summary>
    ''' mspElectricPoint is an abstract layer under mspConnectivityPoint. Its XmlInclude list names
    ''' both direct and deeper subclasses, such as the bank types, so the serializer recognises each
    ''' one through a reference of this type. It adds phaseCode with its flag and a load group,
    ''' written after the connectivity elements it inherits.
    ''' </summary>
    Private phaseCodeField As phaseCd
    
    Private phaseCodeFieldSpecified As Boolean
    
    ''' <summary>
    ''' No Specified partner: a Nothing load group omits the load element.
    ''' </summary>
    Private loadField As mspLoadGroup
    
    '''<remarks/>
    Public Property phaseCode() As phaseCd
        Get
            Return Me.phaseCodeField
        End Get
        Set(value As phaseCd)
            Me.phaseCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property phaseCodeSpecified() As Boolean
        Get
            Return Me.phaseCodeFieldSpecified
        End Get
        Set(value As Boolean)
            Me.phaseCodeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property load() As mspLoadGroup
        Get
            Return Me.loadField
        End Get
        Set(value As mspLoadGroup)
            Me.loadField = value
        End Set
    End Property
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mspElectricPoint)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(substation)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(fakeNodeSection)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mspMotorGenerator)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(generator)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(motor)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(serviceLocation)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mspBankObject)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(capacitorBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(mspSwitchingBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(switchDeviceBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(overcurrentDeviceBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(transformerBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(regulatorBank)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(station))>  _
Public MustInherit Class mspConnectivityPoint
    Inherits mspPointObject
    
    ''' <summary>
    ''' mspConnectivityPoint is the common abstract base for the point types in its XmlInclude list,
    ''' station among them. The XmlElement attribute on this array's property writes each entry as a
    ''' repeated graphicSymbol element directly inside the parent, with no wrapper element around
    ''' them. Nothing and an empty array both write no graphicSymbol elements.
    ''' </summary>
    Private graphicSymbolField() As graphicSymbol
    
    Private annotationListField() As genericAnnotationFeature
    
    ''' <summary>
    ''' Holds a mixed sequence of fromNodeID, parentSectionID, sectionID and toNodeID values. Each
    ''' entry takes its element name from the entry at the same index in ItemsElementName, not from
    ''' its runtime type.
    ''' </summary>
    Private itemsField() As Object
    
    ''' <summary>
    ''' Parallel choice array for Items, where entry i names the element for Items(i). It is needed
    ''' because fromNodeID and toNodeID both hold a nodeIdentifier, so the type alone cannot choose
    ''' the name. Keep the two arrays the same length and in step, and each object must match the
    ''' type its name declares: nodeIdentifier for the node names, objectRef for parentSectionID and
    ''' String for sectionID. Example: Items {nodeA, nodeB} paired with the toNodeID and fromNodeID
    ''' choices writes nodeA as toNodeID first. The serializer fills this array itself when reading.
    ''' </summary>
    Private itemsElementNameField() As ItemsChoiceType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("graphicSymbol")>  _
    Public Property graphicSymbol() As graphicSymbol()
        Get
            Return Me.graphicSymbolField
        End Get
        Set(value As graphicSymbol())
            ' The setter stores the caller's array itself, not a copy, so later edits made through
            ' another reference to that array show up in what is serialized.
            Me.graphicSymbolField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("annotationList")>  _
    Public Property annotationList() As genericAnnotationFeature()
        Get
            Return Me.annotationListField
        End Get
        Set(value As genericAnnotationFeature())
            Me.annotationListField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("fromNodeID", GetType(nodeIdentifier)),  _
     System.Xml.Serialization.XmlElementAttribute("parentSectionID", GetType(objectRef)),  _
     System.Xml.Serialization.XmlElementAttribute("sectionID", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("toNodeID", GetType(nodeIdentifier)),  _
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>  _
    Public Property Items() As Object()
        Get
            Return Me.itemsField
        End Get
        Set(value As Object())
            Me.itemsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"),  _
     System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ItemsElementName() As ItemsChoiceType()
        Get
            ' XmlIgnore on this property keeps the choice array from being written as elements of
            ' its own. It only steers the element names used for Items.
            Return Me.itemsElementNameField
        End Get
        Set(value As ItemsChoiceType())
            Me.itemsElementNameField = value
        End Set
    End Property
 
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
Public Class graphicSymbol
    
    ''' <summary>
    ''' Symbol placement data: rotation and scale are optional Singles with flags, mapLocation is a
    ''' nested PointType, and the two feature strings are left out when Nothing. Values are stored
    ''' and written exactly as assigned; nothing here converts or normalises rotation or scale.
    ''' </summary>
    Private rotationField As Single
    
    Private rotationFieldSpecified As Boolean
    
    Private scaleField As Single
    
    Private scaleFieldSpecified As Boolean
    
    ''' <summary>
    ''' No flag: a Nothing mapLocation is simply not written.
    ''' </summary>
    Private mapLocationField As PointType
    
    Private featureTypeField As String
    
    Private featureSubtypeField As String
    
    '''<remarks/>
    Public Property rotation() As Single
        Get
            Return Me.rotationField
        End Get
        Set(value As Single)
            Me.rotationField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property rotationSpecified() As Boolean
        Get
            Return Me.rotationFieldSpecified
        End Get
        Set(value As Boolean)
            Me.rotationFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property scale() As Single
        Get
            Return Me.scaleField
        End Get
        Set(value As Single)
            Me.scaleField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property scaleSpecified() As Boolean
        Get
            Return Me.scaleFieldSpecified
        End Get
        Set(value As Boolean)
            Me.scaleFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property mapLocation() As PointType
        Get
            Return Me.mapLocationField
        End Get
        Set(value As PointType)
            Me.mapLocationField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property featureType() As String
        Get
            Return Me.featureTypeField
        End Get
        Set(value As String)
            Me.featureTypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property featureSubtype() As String
        Get
            Return Me.featureSubtypeField
        End Get
        Set(value As String)
            Me.featureSubtypeField = value
        End Set
    End Property
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
Public Class nodeIdentifier
    
    ''' <summary>
    ''' The element name of a nodeIdentifier comes from the enclosing choice, fromNodeID or
    ''' toNodeID. XmlAttribute places name and objectID on that element as XML attributes rather
    ''' than as child elements. A Nothing value omits its attribute, so an instance with both values
    ''' Nothing writes an empty element.
    ''' </summary>
    Private nameField As String
    
    Private objectIDField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(value As String)
            Me.nameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property objectID() As String
        Get
            Return Me.objectIDField
        End Get
        Set(value As String)
            Me.objectIDField = value
        End Set
    End Property
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
Public Class station
    Inherits mspConnectivityPoint
    
    ''' <summary>
    ''' station derives directly from mspConnectivityPoint, not from mspElectricPoint. Its members
    ''' are written after the inherited graphic symbols, annotations and node or section choice
    ''' elements, in declaration order. Strings, arrays and nested objects are omitted when Nothing,
    ''' while enums, numbers and Booleans depend on their flags.
    ''' </summary>
    Private substationCodeField As String
    
    Private feederField As String
    
    ''' <summary>
    ''' The property wrapping this field shares its name with its enumeration type and writes an
    ''' element called phaseCd. That is distinct from the phaseCode element written by
    ''' mspElectricPoint types.
    ''' </summary>
    Private phaseCdField As phaseCd
    
    Private phaseCdFieldSpecified As Boolean
    
    Private poleUseField As poleUse
    
    Private poleUseFieldSpecified As Boolean
    
    ''' <summary>
    ''' XmlArrayItem makes backSpanList a wrapper element with one backSpan child per entry.
    ''' IsNullable false means a Nothing entry is not written as an xsi:nil child. A Nothing array
    ''' omits the wrapper altogether.
    ''' </summary>
    Private backSpanListField() As backSpan
    
    Private constTypField As String
    
    Private staStatusField As staStatus
    
    Private staStatusFieldSpecified As Boolean
    
    Private constGradeField As constGrade
    
    Private constGradeFieldSpecified As Boolean
    
    Private angleField As Single
    
    Private angleFieldSpecified As Boolean
    
    ''' <summary>
    ''' As with isGanged, False is both the default and a real answer, so isTapSpecified must be set
    ''' to True for an explicit False to reach the XML.
    ''' </summary>
    Private isTapField As Boolean
    
    Private isTapFieldSpecified As Boolean
    
    ''' <summary>
    ''' Long holds whole numbers only, so terrain carries no fractional part. It is written only
    ''' while terrainSpecified is True.
    ''' </summary>
    Private terrainField As Long
    
    Private terrainFieldSpecified As Boolean
    
    ''' <summary>
    ''' Nested gpsLocation, left out when Nothing. Its own value members need their flags too. For
    ''' example, a new gpsLocation with only latitude assigned and latitudeSpecified still False
    ''' writes a gpsLocation element holding nothing beyond what mspObject contributes.
    ''' </summary>
    Private gpsLocationField As gpsLocation
    
    ''' <summary>
    ''' Same wrapper pattern as backSpanList: an assemblyList element with assembly children. The
    ''' field that follows does the same for CPRList with CPR children.
    ''' </summary>
    Private assemblyListField() As assembly
    
    Private cPRListField() As CPR
    
    ''' <summary>
    ''' objectList and pickList are single nested elements with no flags, written only when not
    ''' Nothing.
    ''' </summary>
    Private objectListField As physicalObjectList
    
    Private pickListField As pickList
    
    '''<remarks/>
    Public Property substationCode() As String
        Get
            Return Me.substationCodeField
        End Get
        Set(value As String)
            Me.substationCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property feeder() As String
        Get
            Return Me.feederField
        End Get
        Set(value As String)
            Me.feederField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property phaseCd() As phaseCd
        Get
            Return Me.phaseCdField
        End Get
        Set(value As phaseCd)
            Me.phaseCdField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property phaseCdSpecified() As Boolean
        Get
            Return Me.phaseCdFieldSpecified
        End Get
        Set(value As Boolean)
            Me.phaseCdFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property poleUse() As poleUse
        Get
            Return Me.poleUseField
        End Get
        Set(value As poleUse)
            Me.poleUseField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property poleUseSpecified() As Boolean
        Get
            Return Me.poleUseFieldSpecified
        End Get
        Set(value As Boolean)
            Me.poleUseFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
    Public Property backSpanList() As backSpan()
        Get
            Return Me.backSpanListField
        End Get
        Set(value As backSpan())
            Me.backSpanListField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property constTyp() As String
        Get
            Return Me.constTypField
        End Get
        Set(value As String)
            Me.constTypField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property staStatus() As staStatus
        Get
            Return Me.staStatusField
        End Get
        Set(value As staStatus)
            Me.staStatusField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property staStatusSpecified() As Boolean
        Get
            Return Me.staStatusFieldSpecified
        End Get
        Set(value As Boolean)
            Me.staStatusFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property constGrade() As constGrade
        Get
            Return Me.constGradeField
        End Get
        Set(value As constGrade)
            Me.constGradeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property constGradeSpecified() As Boolean
        Get
            Return Me.constGradeFieldSpecified
        End Get
        Set(value As Boolean)
            Me.constGradeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property angle() As Single
        Get
            Return Me.angleField
        End Get
        Set(value As Single)
            Me.angleField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property angleSpecified() As Boolean
        Get
            Return Me.angleFieldSpecified
        End Get
        Set(value As Boolean)
            Me.angleFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property isTap() As Boolean
        Get
            Return Me.isTapField
        End Get
        Set(value As Boolean)
            Me.isTapField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property isTapSpecified() As Boolean
        Get
            Return Me.isTapFieldSpecified
        End Get
        Set(value As Boolean)
            Me.isTapFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property terrain() As Long
        Get
            Return Me.terrainField
        End Get
        Set(value As Long)
            Me.terrainField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property terrainSpecified() As Boolean
        Get
            Return Me.terrainFieldSpecified
        End Get
        Set(value As Boolean)
            Me.terrainFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property gpsLocation() As gpsLocation
        Get
            Return Me.gpsLocationField
        End Get
        Set(value As gpsLocation)
            Me.gpsLocationField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
    Public Property assemblyList() As assembly()
        Get
            Return Me.assemblyListField
        End Get
        Set(value As assembly())
            Me.assemblyListField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
    Public Property CPRList() As CPR()
        Get
            Return Me.cPRListField
        End Get
        Set(value As CPR())
            Me.cPRListField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property objectList() As physicalObjectList
        Get
            Return Me.objectListField
        End Get
        Set(value As physicalObjectList)
            Me.objectListField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property pickList() As pickList
        Get
            Return Me.pickListField
        End Get
        Set(value As pickList)
            Me.pickListField = value
        End Set
    End Property
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
Public Class backSpan
    
    ''' <summary>
    ''' A back span record whose length and lengthUnit have separate flags, so either can be written
    ''' without the other. A length of 150 with lengthSpecified True but lengthUnitSpecified False
    ''' writes only the length element and no unit.
    ''' </summary>
    Private lengthField As Single
    
    Private lengthFieldSpecified As Boolean
    
    Private lengthUnitField As lengthUnit
    
    Private lengthUnitFieldSpecified As Boolean
    
    Private stationIDField As String
    
    ''' <summary>
    ''' Uses the same enumeration type as assembly.unitActn, but writes under the element name
    ''' unitAction. Code that moves values between the two must map the names itself.
    ''' </summary>
    Private unitActionField As unitActn
    
    Private unitActionFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property length() As Single
        Get
            Return Me.lengthField
        End Get
        Set(value As Single)
            Me.lengthField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property lengthSpecified() As Boolean
        Get
            Return Me.lengthFieldSpecified
        End Get
        Set(value As Boolean)
            Me.lengthFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property lengthUnit() As lengthUnit
        Get
            Return Me.lengthUnitField
        End Get
        Set(value As lengthUnit)
            Me.lengthUnitField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property lengthUnitSpecified() As Boolean
        Get
            Return Me.lengthUnitFieldSpecified
        End Get
        Set(value As Boolean)
            Me.lengthUnitFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property stationID() As String
        Get
            Return Me.stationIDField
        End Get
        Set(value As String)
            Me.stationIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property unitAction() As unitActn
        Get
            Return Me.unitActionField
        End Get
        Set(value As unitActn)
            Me.unitActionField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property unitActionSpecified() As Boolean
        Get
            Return Me.unitActionFieldSpecified
        End Get
        Set(value As Boolean)
            Me.unitActionFieldSpecified = value
        End Set
    End Property
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
Public Class gpsLocation
    Inherits mspObject
    
    ''' <summary>
    ''' gpsLocation inherits mspObject, so its elements follow mspObject's. Every numeric, Boolean
    ''' and Date member has its own Specified flag, while source and diffID are strings that are
    ''' left out when Nothing.
    ''' </summary>
    Private altitudeField As Single
    
    Private altitudeFieldSpecified As Boolean
    
    ''' <summary>
    ''' Latitude and longitude are Double, which keeps about fifteen significant digits, enough for
    ''' the decimal places usual in coordinates.
    ''' </summary>
    Private latitudeField As Double
    
    Private latitudeFieldSpecified As Boolean
    
    Private longitudeField As Double
    
    Private longitudeFieldSpecified As Boolean
    
    ''' <summary>
    ''' Easting, northing and altitude are Single. Near 4.5 million, adjacent Single values are 0.5
    ''' apart, so a northing of 4512345.67 is stored and written as 4512345.5.
    ''' </summary>
    Private eastingField As Single
    
    Private eastingFieldSpecified As Boolean
    
    Private northingField As Single
    
    Private northingFieldSpecified As Boolean
    
    Private sourceField As String
    
    Private numberField As Long
    
    Private numberFieldSpecified As Boolean
    
    ''' <summary>
    ''' Another Boolean whose False default cannot be told from an unset value without its Specified
    ''' flag.
    ''' </summary>
    Private isRealTimeDiffCorrectionField As Boolean
    
    Private isRealTimeDiffCorrectionFieldSpecified As Boolean
    
    ''' <summary>
    ''' hdop and vdop are independent optional Singles, and each is written only when its own flag
    ''' is True.
    ''' </summary>
    Private hdopField As Single
    
    Private hdopFieldSpecified As Boolean
    
    Private vdopField As Single
    
    Private vdopFieldSpecified As Boolean
    
    Private diffIDField As String
    
    ''' <summary>
    ''' Date is written in XML dateTime form. Without collectedSpecified set to True, even an
    ''' assigned date is dropped, and a missing element leaves the default Date on read.
    ''' </summary>
    Private collectedField As Date
    
    Private collectedFieldSpecified As Boolean
    
    ''' <summary>
    ''' Whole-number count stored as a 64-bit Long and written only while numSatSpecified is True.
    ''' </summary>
    Private numSatField As Long
    
    Private numSatFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property altitude() As Single
        Get
            Return Me.altitudeField
        End Get
        Set(value As Single)
            Me.altitudeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property altitudeSpecified() As Boolean
        Get
            Return Me.altitudeFieldSpecified
        End Get
        Set(value As Boolean)
            Me.altitudeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property latitude() As Double
        Get
            Return Me.latitudeField
        End Get
        Set(value As Double)
            Me.latitudeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property latitudeSpecified() As Boolean
        Get
            Return Me.latitudeFieldSpecified
        End Get
        Set(value As Boolean)
            Me.latitudeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property longitude() As Double
        Get
            Return Me.longitudeField
        End Get
        Set(value As Double)
            Me.longitudeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property longitudeSpecified() As Boolean
        Get
            Return Me.longitudeFieldSpecified
        End Get
        Set(value As Boolean)
            Me.longitudeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property easting() As Single
        Get
            Return Me.eastingField
        End Get
        Set(value As Single)
            Me.eastingField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property eastingSpecified() As Boolean
        Get
            Return Me.eastingFieldSpecified
        End Get
        Set(value As Boolean)
            Me.eastingFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property northing() As Single
        Get
            Return Me.northingField
        End Get
        Set(value As Single)
            Me.northingField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property northingSpecified() As Boolean
        Get
            Return Me.northingFieldSpecified
        End Get
        Set(value As Boolean)
            Me.northingFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property source() As String
        Get
            Return Me.sourceField
        End Get
        Set(value As String)
            Me.sourceField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property number() As Long
        Get
            Return Me.numberField
        End Get
        Set(value As Long)
            Me.numberField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property numberSpecified() As Boolean
        Get
            Return Me.numberFieldSpecified
        End Get
        Set(value As Boolean)
            Me.numberFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property isRealTimeDiffCorrection() As Boolean
        Get
            Return Me.isRealTimeDiffCorrectionField
        End Get
        Set(value As Boolean)
            Me.isRealTimeDiffCorrectionField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property isRealTimeDiffCorrectionSpecified() As Boolean
        Get
            Return Me.isRealTimeDiffCorrectionFieldSpecified
        End Get
        Set(value As Boolean)
            Me.isRealTimeDiffCorrectionFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property hdop() As Single
        Get
            Return Me.hdopField
        End Get
        Set(value As Single)
            Me.hdopField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property hdopSpecified() As Boolean
        Get
            Return Me.hdopFieldSpecified
        End Get
        Set(value As Boolean)
            Me.hdopFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property vdop() As Single
        Get
            Return Me.vdopField
        End Get
        Set(value As Single)
            Me.vdopField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property vdopSpecified() As Boolean
        Get
            Return Me.vdopFieldSpecified
        End Get
        Set(value As Boolean)
            Me.vdopFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property diffID() As String
        Get
            Return Me.diffIDField
        End Get
        Set(value As String)
            Me.diffIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property collected() As Date
        Get
            Return Me.collectedField
        End Get
        Set(value As Date)
            Me.collectedField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property collectedSpecified() As Boolean
        Get
            Return Me.collectedFieldSpecified
        End Get
        Set(value As Boolean)
            Me.collectedFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property numSat() As Long
        Get
            Return Me.numSatField
        End Get
        Set(value As Long)
            Me.numSatField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property numSatSpecified() As Boolean
        Get
            Return Me.numSatFieldSpecified
        End Get
        Set(value As Boolean)
            Me.numSatFieldSpecified = value
        End Set
    End Property
    
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
Public Class assembly
    
    ''' <summary>
    ''' The assembly type has no base class of its own. extensions is a single nested element, and
    ''' extensionsList is a wrapped array of extensionsItem children. Both are omitted when Nothing,
    ''' and nothing in this class reads or merges them.
    ''' </summary>
    Private extensionsField As extensions
    
    Private extensionsListField() As extensionsItem
    
    Private featureTypeField As String
    
    Private featureIDField As String
    
    Private unitCodeField As String
    
    ''' <summary>
    ''' Same enumeration as backSpan.unitAction, but written under the element name unitActn.
    ''' </summary>
    Private unitActnField As unitActn
    
    Private unitActnFieldSpecified As Boolean
    
    Private spanTypField As spanTyp
    
    Private spanTypFieldSpecified As Boolean
    
    ''' <summary>
    ''' Single like the other lengths here; it is written only while unitLengthSpecified is True.
    ''' </summary>
    Private unitLengthField As Single
    
    Private unitLengthFieldSpecified As Boolean
    
    Private poleVarField As String
    
    Private wireVarField As String
    
    Private neutVarField As String
    
    Private miscVarField As String
    
    ''' <summary>
    ''' quantity is a Single, so fractional counts such as 2.5 are allowed. Whole numbers above
    ''' 16777216 are no longer all exactly representable and may be rounded.
    ''' </summary>
    Private quantityField As Single
    
    Private quantityFieldSpecified As Boolean
    
    ''' <summary>
    ''' 64-bit whole number, written only while poleHeightSpecified is True.
    ''' </summary>
    Private poleHeightField As Long
    
    Private poleHeightFieldSpecified As Boolean
    
    ''' <summary>
    ''' poleClass and poleType are enumeration members that start at 0. Their Specified flags alone
    ''' decide whether the elements appear.
    ''' </summary>
    Private poleClassField As poleClass
    
    Private poleClassFieldSpecified As Boolean
    
    Private poleTypeField As poleType
    
    Private poleTypeFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property extensions() As extensions
        Get
            Return Me.extensionsField
        End Get
        Set(value As extensions)
            Me.extensionsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
    Public Property extensionsList() As extensionsItem()
        Get
            Return Me.extensionsListField
        End Get
        Set(value As extensionsItem())
            Me.extensionsListField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property featureType() As String
        Get
            Return Me.featureTypeField
        End Get
        Set(value As String)
            Me.featureTypeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property featureID() As String
        Get
            Return Me.featureIDField
        End Get
        Set(value As String)
            Me.featureIDField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property unitCode() As String
        Get
            Return Me.unitCodeField
        End Get
        Set(value As String)
            Me.unitCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property unitActn() As unitActn
        Get
            Return Me.unitActnField
        End Get
        Set(value As unitActn)
            Me.unitActnField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property unitActnSpecified() As Boolean
        Get
            Return Me.unitActnFieldSpecified
        End Get
        Set(value As Boolean)
            Me.unitActnFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property spanTyp() As spanTyp
        Get
            Return Me.spanTypField
        End Get
        Set(value As spanTyp)
            Me.spanTypField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property spanTypSpecified() As Boolean
        Get
            Return Me.spanTypFieldSpecified
        End Get
        Set(value As Boolean)
            Me.spanTypFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property unitLength() As Single
        Get
            Return Me.unitLengthField
        End Get
        Set(value As Single)
            Me.unitLengthField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property unitLengthSpecified() As Boolean
        Get
            Return Me.unitLengthFieldSpecified
        End Get
        Set(value As Boolean)
            Me.unitLengthFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property poleVar() As String
        Get
            Return Me.poleVarField
        End Get
        Set(value As String)
            Me.poleVarField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property wireVar() As String
        Get
            Return Me.wireVarField
        End Get
        Set(value As String)
            Me.wireVarField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property neutVar() As String
        Get
            Return Me.neutVarField
        End Get
        Set(value As String)
            Me.neutVarField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property miscVar() As String
        Get
            Return Me.miscVarField
        End Get
        Set(value As String)
            Me.miscVarField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property quantity() As Single
        Get
            Return Me.quantityField
        End Get
        Set(value As Single)
            Me.quantityField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property quantitySpecified() As Boolean
        Get
            Return Me.quantityFieldSpecified
        End Get
        Set(value As Boolean)
            Me.quantityFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property poleHeight() As Long
        Get
            Return Me.poleHeightField
        End Get
        Set(value As Long)
            Me.poleHeightField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property poleHeightSpecified() As Boolean
        Get
            Return Me.poleHeightFieldSpecified
        End Get
        Set(value As Boolean)
            Me.poleHeightFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property poleClass() As poleClass
        Get
            Return Me.poleClassField
        End Get
        Set(value As poleClass)
            Me.poleClassField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property poleClassSpecified() As Boolean
        Get
            Return Me.poleClassFieldSpecified
        End Get
        Set(value As Boolean)
            Me.poleClassFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property poleType() As poleType
        Get
            Return Me.poleTypeField
        End Get
        Set(value As poleType)
            Me.poleTypeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property poleTypeSpecified() As Boolean
        Get
            Return Me.poleTypeFieldSpecified
        End Get
        Set(value As Boolean)
            Me.poleTypeFieldSpecified = value
        End Set
    End Property
    
End Class
End Namespace
