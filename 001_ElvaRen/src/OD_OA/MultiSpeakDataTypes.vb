' Defines plain data classes that XmlSerializer reads from and writes to XML in one shared
' namespace, so SOAP web-service calls can carry a message header, event records, job, labor and
' material entries, metered interval profiles and readings. None of the classes has logic beyond
' storing values: the serializer does all reading and writing through the public properties, and
' the attributes on each property decide its XML name, whether it is an attribute or an element,
' and when it is left out. Interval data nests as profileType holding channels, each channel
' holding channelBlock items, and each block holding a status and a run of interval values. A
' value-type member that may be absent is paired with a Specified flag. A member with a
' DefaultValue is left out of the XML whenever it equals that default.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization

Namespace OD_OA

    ''' <summary>
    ''' Sends session and sender details as a SOAP header, with each value as an XML attribute on
    ''' one root element rather than as a child element. Because it inherits SoapHeader, a web
    ''' service method can bind it through a SoapHeader attribute, and it gets the base class's
    ''' MustUnderstand and Actor members. Serializable lets runtime serialization copy every field,
    ''' including any unrecognised attributes. DebuggerStepThrough makes the debugger step over
    ''' these simple accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0"),  _
     System.Xml.Serialization.XmlRootAttribute(Namespace:="http://www.multispeak.org/Version_3.0", IsNullable:=false)>  _
    Public Class MultiSpeakMsgHeader
        Inherits System.Web.Services.Protocols.SoapHeader

        ''' <summary>
        ''' Each string field starts as Nothing, and the serializer leaves out a string attribute
        ''' whose value is Nothing, so string members need no Specified flag to mark them absent.
        ''' </summary>
        Private versionField As String

        Private userIDField As String

        Private pwdField As String

        Private appNameField As String

        Private appVersionField As String

        Private companyField As String

        ''' <summary>
        ''' This initializer must stay equal to the DefaultValue on CSUnits. The serializer does not
        ''' write the attribute when it equals feet, and when reading it leaves the field alone if
        ''' the attribute is missing. If the two disagreed, a header sent with feet would read back
        ''' as a different unit.
        ''' </summary>
        Private cSUnitsField As MessageHeaderCSUnits = MessageHeaderCSUnits.feet

        Private coordinateSystemField As String

        Private datumField As String

        Private sessionIDField As String

        Private previousSessionIDField As String

        ''' <summary>
        ''' Stored as text because the attribute is typed as a schema integer, which has no fixed
        ''' size. The setter does no parsing or range checking, so whatever string is assigned is
        ''' what gets written.
        ''' </summary>
        Private objectsRemainingField As String

        ''' <summary>
        ''' Holds any attributes on the header element that do not match a named property. Unknown
        ''' attributes therefore survive a read followed by a write. The field is Nothing when there
        ''' were none.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute

        ''' <summary>
        ''' With no name given, the XML attribute takes the property name exactly as cased here, so
        ''' renaming a property also renames it on the wire and breaks readers that expect the old
        ''' name.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property UserID() As String
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Pwd() As String
            Get
                Return Me.pwdField
            End Get
            Set
                Me.pwdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AppName() As String
            Get
                Return Me.appNameField
            End Get
            Set
                Me.appNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property AppVersion() As String
            Get
                Return Me.appVersionField
            End Get
            Set
                Me.appVersionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Company() As String
            Get
                Return Me.companyField
            End Get
            Set
                Me.companyField = value
            End Set
        End Property

        ''' <summary>
        ''' Worked case: with CSUnits left at feet, no CSUnits attribute appears. Any other member
        ''' is written as CSUnits with the enum's XML text. A header that arrives without the
        ''' attribute reads back as feet.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(MessageHeaderCSUnits.feet)>  _
        Public Property CSUnits() As MessageHeaderCSUnits
            Get
                Return Me.cSUnitsField
            End Get
            Set
                Me.cSUnitsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property CoordinateSystem() As String
            Get
                Return Me.coordinateSystemField
            End Get
            Set
                Me.coordinateSystemField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Datum() As String
            Get
                Return Me.datumField
            End Get
            Set
                Me.datumField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property SessionID() As String
            Get
                Return Me.sessionIDField
            End Get
            Set
                Me.sessionIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property PreviousSessionID() As String
            Get
                Return Me.previousSessionIDField
            End Get
            Set
                Me.previousSessionIDField = value
            End Set
        End Property

        ''' <summary>
        ''' The DataType makes the serializer treat the text as a schema integer. For example,
        ''' ObjectsRemaining = "12" writes ObjectsRemaining="12". Because the property holds a
        ''' string, it can carry counts larger than any .NET integer type.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")>  _
        Public Property ObjectsRemaining() As String
            Get
                Return Me.objectsRemainingField
            End Get
            Set
                Me.objectsRemainingField = value
            End Set
        End Property

        ''' <summary>
        ''' When writing, each stored XmlAttribute is emitted with its own name, namespace and
        ''' value, after the named attributes. Entries collected on read are handed back unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                Return Me.anyAttrField
            End Get
            Set
                Me.anyAttrField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Square brackets let a class be named after the VB keyword Event, and the XML type name stays
    ''' "event". The four properties without attributes become child elements, written in
    ''' declaration order, so reordering them changes the output order. sequenceNumber is written as
    ''' an attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class [event]

        ''' <summary>
        ''' Date is a value type and can never be Nothing, so the paired Boolean is the only way to
        ''' tell "no dateTime" apart from the default Date value.
        ''' </summary>
        Private dateTimeField As Date

        Private dateTimeFieldSpecified As Boolean

        Private eventCodeField As eventCode

        Private eventCodeFieldSpecified As Boolean

        Private userIDField As String

        Private argumentField As String

        Private sequenceNumberField As UInteger

        Private sequenceNumberFieldSpecified As Boolean

        ''' <summary>
        ''' The element is written only when dateTimeSpecified is True, and the serializer sets that
        ''' flag to True when it reads the element. Assigning dateTime without also setting the flag
        ''' produces XML with no dateTime at all.
        ''' </summary>
        Public Property dateTime() As Date
            Get
                Return Me.dateTimeField
            End Get
            Set
                Me.dateTimeField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer pairs it with dateTime
        ''' purely through the "Specified" suffix, so renaming either property without the other
        ''' silently breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dateTimeSpecified() As Boolean
            Get
                Return Me.dateTimeFieldSpecified
            End Get
            Set
                Me.dateTimeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The property shares its name with its enum type. The As clause still resolves to the
        ''' type, and the value is written as the enum's text, but only while eventCodeSpecified is
        ''' True.
        ''' </summary>
        Public Property eventCode() As eventCode
            Get
                Return Me.eventCodeField
            End Get
            Set
                Me.eventCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property eventCodeSpecified() As Boolean
            Get
                Return Me.eventCodeFieldSpecified
            End Get
            Set
                Me.eventCodeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' userID and argument are strings, so they are simply left out when Nothing; they need no
        ''' flag.
        ''' </summary>
        Public Property userID() As String
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property

        Public Property argument() As String
            Get
                Return Me.argumentField
            End Get
            Set
                Me.argumentField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an unsigned 32-bit attribute, so values range from 0 to 4294967295. As with
        ''' the elements above, the attribute appears only when sequenceNumberSpecified is True, so
        ''' a sequence number of 0 must have its flag set to be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property sequenceNumber() As UInteger
            Get
                Return Me.sequenceNumberField
            End Get
            Set
                Me.sequenceNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property sequenceNumberSpecified() As Boolean
            Get
                Return Me.sequenceNumberFieldSpecified
            End Get
            Set
                Me.sequenceNumberFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds one worked job: three string elements that are left out when Nothing, and a Single
    ''' hours value that is optional through its Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class jobWorked

        Private woNumberField As String

        Private jobNumberField As String

        Private jobDescrField As String

        ''' <summary>
        ''' Single keeps about seven significant digits, so fractional hours such as 1.25 are exact.
        ''' Zero hours and "no hours" can be told apart only through jobHoursFieldSpecified.
        ''' </summary>
        Private jobHoursField As Single

        Private jobHoursFieldSpecified As Boolean

        Public Property woNumber() As String
            Get
                Return Me.woNumberField
            End Get
            Set
                Me.woNumberField = value
            End Set
        End Property

        Public Property jobNumber() As String
            Get
                Return Me.jobNumberField
            End Get
            Set
                Me.jobNumberField = value
            End Set
        End Property

        Public Property jobDescr() As String
            Get
                Return Me.jobDescrField
            End Get
            Set
                Me.jobDescrField = value
            End Set
        End Property

        Public Property jobHours() As Single
            Get
                Return Me.jobHoursField
            End Get
            Set
                Me.jobHoursField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property jobHoursSpecified() As Boolean
            Get
                Return Me.jobHoursFieldSpecified
            End Get
            Set
                Me.jobHoursFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds an optional start and an optional end time of day, each with its own Specified flag.
    ''' Nothing in this class relates one to the other or checks their order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class timePeriod

        Private startTimeField As Date

        Private startTimeFieldSpecified As Boolean

        Private endTimeField As Date

        Private endTimeFieldSpecified As Boolean

        ''' <summary>
        ''' DataType time makes the serializer write only the time-of-day part. A Date on any day at
        ''' 08:30 writes the same text, and on read the date part does not come from the XML.
        ''' Compare these values by TimeOfDay only.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property startTime() As Date
            Get
                Return Me.startTimeField
            End Get
            Set
                Me.startTimeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property startTimeSpecified() As Boolean
            Get
                Return Me.startTimeFieldSpecified
            End Get
            Set
                Me.startTimeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Same rules as startTime. The element is sent only when endTimeSpecified is True, even if
        ''' a time has been assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property endTime() As Date
            Get
                Return Me.endTimeField
            End Get
            Set
                Me.endTimeField = value
            End Set
        End Property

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

    ''' <summary>
    ''' Holds a labor category ID, six independent optional Single quantities, and the two extension
    ''' carriers. Each quantity has its own Specified flag, so any subset of the six can be sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class laborComponent

        ''' <summary>
        ''' Holds free-form extra elements inside an extensions element. It is Nothing when there
        ''' are none, in which case no extensions element is written.
        ''' </summary>
        Private extensionsField As extensions

        ''' <summary>
        ''' Holds extra data as name, value and type entries, separate from the free-form
        ''' extensions. Either, both or neither can be filled, and nothing here keeps them
        ''' consistent.
        ''' </summary>
        Private extensionsListField() As extensionsItem

        Private laborCategoryIDField As String

        ''' <summary>
        ''' Worked case: constMH = 2.5 with constMHSpecified left False writes nothing for this
        ''' quantity. Setting the flag to True writes a constMH element of 2.5. The same applies to
        ''' each of the other five quantities.
        ''' </summary>
        Private constMHField As Single

        Private constMHFieldSpecified As Boolean

        Private retireMHField As Single

        Private retireMHFieldSpecified As Boolean

        Private salvageMHField As Single

        Private salvageMHFieldSpecified As Boolean

        Private hotConstMHField As Single

        Private hotConstMHFieldSpecified As Boolean

        Private hotRetireMHField As Single

        Private hotRetireMHFieldSpecified As Boolean

        Private hotSalvageMHField As Single

        Private hotSalvageMHFieldSpecified As Boolean

        Public Property extensions() As extensions
            Get
                Return Me.extensionsField
            End Get
            Set
                Me.extensionsField = value
            End Set
        End Property

        ''' <summary>
        ''' The array is wrapped in an extensionsList element with one extensionsItem child per
        ''' entry. IsNullable false means Nothing entries are skipped rather than written as nil
        ''' elements. A Nothing array writes no wrapper, while an empty array writes an empty
        ''' wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property extensionsList() As extensionsItem()
            Get
                Return Me.extensionsListField
            End Get
            Set
                Me.extensionsListField = value
            End Set
        End Property

        Public Property laborCategoryID() As String
            Get
                Return Me.laborCategoryIDField
            End Get
            Set
                Me.laborCategoryIDField = value
            End Set
        End Property

        Public Property constMH() As Single
            Get
                Return Me.constMHField
            End Get
            Set
                Me.constMHField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property constMHSpecified() As Boolean
            Get
                Return Me.constMHFieldSpecified
            End Get
            Set
                Me.constMHFieldSpecified = value
            End Set
        End Property

        Public Property retireMH() As Single
            Get
                Return Me.retireMHField
            End Get
            Set
                Me.retireMHField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property retireMHSpecified() As Boolean
            Get
                Return Me.retireMHFieldSpecified
            End Get
            Set
                Me.retireMHFieldSpecified = value
            End Set
        End Property

        Public Property salvageMH() As Single
            Get
                Return Me.salvageMHField
            End Get
            Set
                Me.salvageMHField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property salvageMHSpecified() As Boolean
            Get
                Return Me.salvageMHFieldSpecified
            End Get
            Set
                Me.salvageMHFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The three hot quantities follow the same element-plus-flag pattern as the first three
        ''' and are independent of them, so for example hotConstMH can be sent without constMH.
        ''' </summary>
        Public Property hotConstMH() As Single
            Get
                Return Me.hotConstMHField
            End Get
            Set
                Me.hotConstMHField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hotConstMHSpecified() As Boolean
            Get
                Return Me.hotConstMHFieldSpecified
            End Get
            Set
                Me.hotConstMHFieldSpecified = value
            End Set
        End Property

        Public Property hotRetireMH() As Single
            Get
                Return Me.hotRetireMHField
            End Get
            Set
                Me.hotRetireMHField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hotRetireMHSpecified() As Boolean
            Get
                Return Me.hotRetireMHFieldSpecified
            End Get
            Set
                Me.hotRetireMHFieldSpecified = value
            End Set
        End Property

        Public Property hotSalvageMH() As Single
            Get
                Return Me.hotSalvageMHField
            End Get
            Set
                Me.hotSalvageMHField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hotSalvageMHSpecified() As Boolean
            Get
                Return Me.hotSalvageMHFieldSpecified
            End Get
            Set
                Me.hotSalvageMHFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' XmlAnyElement gathers every child element here without mapping it to a type. Elements
    ''' unknown to these classes keep their full structure and their order through a read followed
    ''' by a write.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class extensions

        Private anyField() As System.Xml.XmlElement

        <System.Xml.Serialization.XmlAnyElementAttribute()>  _
        Public Property Any() As System.Xml.XmlElement()
            Get
                Return Me.anyField
            End Get
            Set
                Me.anyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds one name, value and type triple, written as three child elements that are each left
    ''' out when Nothing. extValue stays text, and nothing in this class converts it according to
    ''' extType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class extensionsItem

        Private extNameField As String

        Private extValueField As String

        Private extTypeField As String

        Public Property extName() As String
            Get
                Return Me.extNameField
            End Get
            Set
                Me.extNameField = value
            End Set
        End Property

        Public Property extValue() As String
            Get
                Return Me.extValueField
            End Get
            Set
                Me.extValueField = value
            End Set
        End Property

        Public Property extType() As String
            Get
                Return Me.extTypeField
            End Get
            Set
                Me.extTypeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds one material line: a stock number, an optional Single count, four free-text strings
    ''' and the two extension carriers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class materialComponent

        Private extensionsField As extensions

        Private extensionsListField() As extensionsItem

        Private stockNumberField As String

        ''' <summary>
        ''' Single allows fractional counts such as 2.5. A count of zero is sent only when
        ''' itemCountFieldSpecified is True; otherwise no itemCount element appears.
        ''' </summary>
        Private itemCountField As Single

        Private itemCountFieldSpecified As Boolean

        Private poleVarField As String

        Private wireVarField As String

        Private neutVarField As String

        Private miscVarField As String

        Public Property extensions() As extensions
            Get
                Return Me.extensionsField
            End Get
            Set
                Me.extensionsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property extensionsList() As extensionsItem()
            Get
                Return Me.extensionsListField
            End Get
            Set
                Me.extensionsListField = value
            End Set
        End Property

        Public Property stockNumber() As String
            Get
                Return Me.stockNumberField
            End Get
            Set
                Me.stockNumberField = value
            End Set
        End Property

        Public Property itemCount() As Single
            Get
                Return Me.itemCountField
            End Get
            Set
                Me.itemCountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property itemCountSpecified() As Boolean
            Get
                Return Me.itemCountFieldSpecified
            End Get
            Set
                Me.itemCountFieldSpecified = value
            End Set
        End Property

        Public Property poleVar() As String
            Get
                Return Me.poleVarField
            End Get
            Set
                Me.poleVarField = value
            End Set
        End Property

        Public Property wireVar() As String
            Get
                Return Me.wireVarField
            End Get
            Set
                Me.wireVarField = value
            End Set
        End Property

        Public Property neutVar() As String
            Get
                Return Me.neutVarField
            End Get
            Set
                Me.neutVarField = value
            End Set
        End Property

        Public Property miscVar() As String
            Get
                Return Me.miscVarField
            End Get
            Set
                Me.miscVarField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds one interval reading: the number is written as the element's text, and twelve Boolean
    ''' flags are written as attributes. Worked case: overflow = True and Value = 3.25 give
    ''' &lt;interval overflow="true"&gt;3.25&lt;/interval&gt;. With every flag False, only the
    ''' number appears.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class interval

        ''' <summary>
        ''' Every flag initializer is False to match its DefaultValue(false). A False flag is
        ''' therefore never written, and a missing attribute reads back as False. Changing an
        ''' initializer without its attribute would break that round trip.
        ''' </summary>
        Private dSTinEffectField As Boolean = false

        Private clockForwardField As Boolean = false

        Private clockBackwardField As Boolean = false

        Private overflowField As Boolean = false

        Private partialIntervalField As Boolean = false

        Private longIntervalField As Boolean = false

        Private testDataField As Boolean = false

        Private invalidField As Boolean = false

        Private manuallyEnteredField As Boolean = false

        Private manuallyModifiedField As Boolean = false

        Private recorderStoppedField As Boolean = false

        Private configChangedField As Boolean = false

        ''' <summary>
        ''' The number has no flag and no default, so it is always written, even when it is 0.
        ''' </summary>
        Private valueField As Double

        ''' <summary>
        ''' Keeps the capital D from the property name as the XML attribute name. The other eleven
        ''' flags likewise take their names from their properties as written.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property DSTinEffect() As Boolean
            Get
                Return Me.dSTinEffectField
            End Get
            Set
                Me.dSTinEffectField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property clockForward() As Boolean
            Get
                Return Me.clockForwardField
            End Get
            Set
                Me.clockForwardField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property clockBackward() As Boolean
            Get
                Return Me.clockBackwardField
            End Get
            Set
                Me.clockBackwardField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property overflow() As Boolean
            Get
                Return Me.overflowField
            End Get
            Set
                Me.overflowField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property partialInterval() As Boolean
            Get
                Return Me.partialIntervalField
            End Get
            Set
                Me.partialIntervalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property longInterval() As Boolean
            Get
                Return Me.longIntervalField
            End Get
            Set
                Me.longIntervalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property testData() As Boolean
            Get
                Return Me.testDataField
            End Get
            Set
                Me.testDataField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property invalid() As Boolean
            Get
                Return Me.invalidField
            End Get
            Set
                Me.invalidField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property manuallyEntered() As Boolean
            Get
                Return Me.manuallyEnteredField
            End Get
            Set
                Me.manuallyEnteredField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property manuallyModified() As Boolean
            Get
                Return Me.manuallyModifiedField
            End Get
            Set
                Me.manuallyModifiedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property recorderStopped() As Boolean
            Get
                Return Me.recorderStoppedField
            End Get
            Set
                Me.recorderStoppedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property configChanged() As Boolean
            Get
                Return Me.configChangedField
            End Get
            Set
                Me.configChangedField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlText puts the Double inside the element as its text rather than as an attribute or
        ''' child element. XmlConvert formats it without regard to the thread culture, so the
        ''' decimal separator is always a dot, and NaN and infinities appear as NaN, INF and -INF.
        ''' </summary>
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

    ''' <summary>
    ''' Carries the same twelve flag names that interval uses, but here they are child elements
    ''' chosen through a choice identifier, and the status applies through the intervalIndex
    ''' attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class status

        ''' <summary>
        ''' Parallel to itemsElementNameField: entry i of Items is written under the element name
        ''' chosen by entry i of ItemsElementName. Keep both arrays the same length and aligned by
        ''' index whenever either one is changed.
        ''' </summary>
        Private itemsField() As Boolean

        Private itemsElementNameField() As ItemsChoiceType2

        Private intervalIndexField As UInteger

        ''' <summary>
        ''' Worked case: Items = {True, False}, with names choosing overflow and then invalid,
        ''' writes &lt;overflow&gt;true&lt;/overflow&gt;&lt;invalid&gt;false&lt;/invalid&gt;. Unlike
        ''' interval, a flag listed as False is still written. A flag that should not appear is
        ''' simply left out of both arrays.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DSTinEffect", GetType(Boolean)),  _
         System.Xml.Serialization.XmlElementAttribute("clockBackward", GetType(Boolean)),  _
         System.Xml.Serialization.XmlElementAttribute("clockForward", GetType(Boolean)),  _
         System.Xml.Serialization.XmlElementAttribute("configChanged", GetType(Boolean)),  _
         System.Xml.Serialization.XmlElementAttribute("invalid", GetType(Boolean)),  _
         System.Xml.Serialization.XmlElementAttribute("longInterval", GetType(Boolean)),  _
         System.Xml.Serialization.XmlElementAttribute("manuallyEntered", GetType(Boolean)),  _
         System.Xml.Serialization.XmlElementAttribute("manuallyModified", GetType(Boolean)),  _
         System.Xml.Serialization.XmlElementAttribute("overflow", GetType(Boolean)),  _
         System.Xml.Serialization.XmlElementAttribute("partialInterval", GetType(Boolean)),  _
         System.Xml.Serialization.XmlElementAttribute("recorderStopped", GetType(Boolean)),  _
         System.Xml.Serialization.XmlElementAttribute("testData", GetType(Boolean)),  _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>  _
        Public Property Items() As Boolean()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this array out of the XML. On read, the serializer fills it in step with
        ''' Items, recording which element name each Boolean came from.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"),  _
         System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemsElementName() As ItemsChoiceType2()
            Get
                Return Me.itemsElementNameField
            End Get
            Set
                Me.itemsElementNameField = value
            End Set
        End Property

        ''' <summary>
        ''' Has no Specified flag and no default, so it is always written, including when it is 0.
        ''' Nothing in this class ties it to a position in a block's interval array.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property intervalIndex() As UInteger
            Get
                Return Me.intervalIndexField
            End Get
            Set
                Me.intervalIndexField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds one block of interval data: an optional status, the repeated interval values, and
    ''' attributes for the end time, the interval period, an optional end reading, an optional end
    ''' pulse and an optional sequence number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class channelBlock

        Private statusField As status

        ''' <summary>
        ''' The array's order is the order of the interval elements in the XML, both when writing
        ''' and when reading.
        ''' </summary>
        Private intervalField() As interval

        Private endTimeField As Date

        Private intervalPeriodField As UInteger

        Private endReadingField As Double

        Private endReadingFieldSpecified As Boolean

        Private endPulseField As UInteger

        Private endPulseFieldSpecified As Boolean

        Private sequenceNumberField As UInteger

        Private sequenceNumberFieldSpecified As Boolean

        Public Property status() As status
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlElement on an array means there is no wrapper element: each entry is written as its
        ''' own interval element directly inside the block. A Nothing array writes no interval
        ''' elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("interval")>  _
        Public Property interval() As interval()
            Get
                Return Me.intervalField
            End Get
            Set
                Me.intervalField = value
            End Set
        End Property

        ''' <summary>
        ''' Has no Specified flag, so this attribute is always written. A block whose endTime was
        ''' never set sends the default Date rather than leaving the attribute out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property endTime() As Date
            Get
                Return Me.endTimeField
            End Get
            Set
                Me.endTimeField = value
            End Set
        End Property

        ''' <summary>
        ''' Always written, with 0 when unset. Nothing here checks it against the number of interval
        ''' entries or against endTime.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property intervalPeriod() As UInteger
            Get
                Return Me.intervalPeriodField
            End Get
            Set
                Me.intervalPeriodField = value
            End Set
        End Property

        ''' <summary>
        ''' The Double attribute is written only while endReadingSpecified is True. On read, the
        ''' flag becomes True only when the attribute was present.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property endReading() As Double
            Get
                Return Me.endReadingField
            End Get
            Set
                Me.endReadingField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property endReadingSpecified() As Boolean
            Get
                Return Me.endReadingFieldSpecified
            End Get
            Set
                Me.endReadingFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Optional in the same way as endReading, but unsigned 32-bit, so it cannot hold a
        ''' negative count.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property endPulse() As UInteger
            Get
                Return Me.endPulseField
            End Get
            Set
                Me.endPulseField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property endPulseSpecified() As Boolean
            Get
                Return Me.endPulseFieldSpecified
            End Get
            Set
                Me.endPulseFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property sequenceNumber() As UInteger
            Get
                Return Me.sequenceNumberField
            End Get
            Set
                Me.sequenceNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property sequenceNumberSpecified() As Boolean
            Get
                Return Me.sequenceNumberFieldSpecified
            End Get
            Set
                Me.sequenceNumberFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds one channel: its blocks inside a blockList wrapper, a source ID that is always
    ''' written, an optional end-reading source ID, and a channel number that defaults to 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class channel

        Private blockListField() As channelBlock

        Private intervalSourceIDField As UInteger

        Private endReadingSourceIDField As UInteger

        Private endReadingSourceIDFieldSpecified As Boolean

        ''' <summary>
        ''' Matches DefaultValue(GetType(UInteger), "0"), whose string form is converted to UInteger
        ''' for the comparison. Channel 0 is therefore written with no channelNumber attribute,
        ''' while channel 1 is written as channelNumber="1".
        ''' </summary>
        Private channelNumberField As UInteger = 0

        ''' <summary>
        ''' Produces &lt;blockList&gt;&lt;block&gt;...&lt;/block&gt;&lt;/blockList&gt;: each item
        ''' element is named block, not channelBlock. Nothing entries are skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("block", IsNullable:=false)>  _
        Public Property blockList() As channelBlock()
            Get
                Return Me.blockListField
            End Get
            Set
                Me.blockListField = value
            End Set
        End Property

        ''' <summary>
        ''' Has no flag or default, so intervalSourceID is always written, 0 included.
        ''' endReadingSourceID below is written only when its Specified flag is True.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property intervalSourceID() As UInteger
            Get
                Return Me.intervalSourceIDField
            End Get
            Set
                Me.intervalSourceIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property endReadingSourceID() As UInteger
            Get
                Return Me.endReadingSourceIDField
            End Get
            Set
                Me.endReadingSourceIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property endReadingSourceIDSpecified() As Boolean
            Get
                Return Me.endReadingSourceIDFieldSpecified
            End Get
            Set
                Me.endReadingSourceIDFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),  _
         System.ComponentModel.DefaultValueAttribute(GetType(UInteger), "0")>  _
        Public Property channelNumber() As UInteger
            Get
                Return Me.channelNumberField
            End Get
            Set
                Me.channelNumberField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The top of the interval-data tree: a meter ID, an optional data set number, and the
    ''' channels, each of which holds blocks of intervals.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class profileType

        Private meterIDField As String

        ''' <summary>
        ''' Byte limits the value to 0 through 255 and is written as an unsigned byte. Assigning a
        ''' larger integer, such as 300, fails at the VB conversion with an OverflowException before
        ''' the setter runs.
        ''' </summary>
        Private dataSetNumberField As Byte

        Private dataSetNumberFieldSpecified As Boolean

        Private channelListField() As channel

        Public Property meterID() As String
            Get
                Return Me.meterIDField
            End Get
            Set
                Me.meterIDField = value
            End Set
        End Property

        Public Property dataSetNumber() As Byte
            Get
                Return Me.dataSetNumberField
            End Get
            Set
                Me.dataSetNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataSetNumberSpecified() As Boolean
            Get
                Return Me.dataSetNumberFieldSpecified
            End Get
            Set
                Me.dataSetNumberFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Wrapped in a channelList element with one channel element per non-Nothing entry. A
        ''' Nothing array writes no wrapper at all.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property channelList() As channel()
            Get
                Return Me.channelListField
            End Get
            Set
                Me.channelListField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds one named reading as three strings plus the two extension carriers. value stays text
    ''' with its units beside it, and no numeric parsing happens here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class readingValue

        Private extensionsField As extensions

        Private extensionsListField() As extensionsItem

        Private unitsField As String

        Private valueField As String

        Private nameField As String

        Public Property extensions() As extensions
            Get
                Return Me.extensionsField
            End Get
            Set
                Me.extensionsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property extensionsList() As extensionsItem()
            Get
                Return Me.extensionsListField
            End Get
            Set
                Me.extensionsListField = value
            End Set
        End Property

        Public Property units() As String
            Get
                Return Me.unitsField
            End Get
            Set
                Me.unitsField = value
            End Set
        End Property

        ''' <summary>
        ''' Inside the setter, value refers to the setter's implicit parameter, not to this
        ''' property, so the assignment stores the new text rather than calling the property again.
        ''' </summary>
        Public Property value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property

        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds one time-of-use reading: the rate period and the energy as integer-typed text, and an
    ''' optional Single demand with its optional date and time. Each optional part has its own
    ''' Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class TOUReading

        Private extensionsField As extensions

        Private extensionsListField() As extensionsItem

        Private ratePeriodField As String

        ''' <summary>
        ''' Typed as a schema integer but stored as text, so large whole-number totals are not
        ''' limited by a .NET integer type. The setter does no checking.
        ''' </summary>
        Private kWhField As String

        Private kwField As Single

        Private kwFieldSpecified As Boolean

        Private kWDateTimeField As Date

        Private kWDateTimeFieldSpecified As Boolean

        Public Property extensions() As extensions
            Get
                Return Me.extensionsField
            End Get
            Set
                Me.extensionsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property extensionsList() As extensionsItem()
            Get
                Return Me.extensionsListField
            End Get
            Set
                Me.extensionsListField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property ratePeriod() As String
            Get
                Return Me.ratePeriodField
            End Get
            Set
                Me.ratePeriodField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property kWh() As String
            Get
                Return Me.kWhField
            End Get
            Set
                Me.kWhField = value
            End Set
        End Property

        ''' <summary>
        ''' kW and kWDateTime are independent optional elements. Nothing makes the two Specified
        ''' flags agree, so a demand value can be sent without its time, or a time without the
        ''' value.
        ''' </summary>
        Public Property kW() As Single
            Get
                Return Me.kwField
            End Get
            Set
                Me.kwField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kWSpecified() As Boolean
            Get
                Return Me.kwFieldSpecified
            End Get
            Set
                Me.kwFieldSpecified = value
            End Set
        End Property

        Public Property kWDateTime() As Date
            Get
                Return Me.kWDateTimeField
            End Get
            Set
                Me.kWDateTimeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kWDateTimeSpecified() As Boolean
            Get
                Return Me.kWDateTimeFieldSpecified
            End Get
            Set
                Me.kWDateTimeFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds three strings that locate stock. Each one is left out of the XML when Nothing, and
    ''' none of them depends on another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class warehouseLocation

        Private warehouseIDField As String

        Private aisleField As String

        Private binField As String

        Public Property warehouseID() As String
            Get
                Return Me.warehouseIDField
            End Get
            Set
                Me.warehouseIDField = value
            End Set
        End Property

        Public Property aisle() As String
            Get
                Return Me.aisleField
            End Get
            Set
                Me.aisleField = value
            End Set
        End Property

        Public Property bin() As String
            Get
                Return Me.binField
            End Get
            Set
                Me.binField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds a Double as the element's text, together with a sourceID attribute that is left out
    ''' when 0 and an optional triggerSourceID attribute. Worked case: sourceID 0, trigger not
    ''' specified and Value 7.5 produce an element whose only content is the text 7.5.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class coincidentalValue

        ''' <summary>
        ''' Starts at 0 to match the DefaultValue on sourceID, so an absent attribute reads back as
        ''' 0, and 0 is never written.
        ''' </summary>
        Private sourceIDField As UInteger = 0

        Private triggerSourceIDField As UInteger

        Private triggerSourceIDFieldSpecified As Boolean

        Private valueField As Double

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

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property triggerSourceID() As UInteger
            Get
                Return Me.triggerSourceIDField
            End Get
            Set
                Me.triggerSourceIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property triggerSourceIDSpecified() As Boolean
            Get
                Return Me.triggerSourceIDFieldSpecified
            End Get
            Set
                Me.triggerSourceIDFieldSpecified = value
            End Set
        End Property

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

    ''' <summary>
    ''' Holds a Double as the element's text, with one sourceID attribute that is left out when it
    ''' is 0. Worked case: sourceID 2 and Value 120.5 produce sourceID="2" around the text 120.5.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class summation

        Private sourceIDField As UInteger = 0

        Private valueField As Double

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

End Namespace
