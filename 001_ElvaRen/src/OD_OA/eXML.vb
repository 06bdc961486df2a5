' Defines XML-serializable data classes for transformer and regulator banks and their units,
' switch device banks, poles, risers, street lights, primary cabinets and overhead primary lines,
' plus the abstract line classes they build on, all bound to one XML namespace for
' System.Xml.Serialization.XmlSerializer. Each class only stores values: every public property
' reads or writes one private backing field with no checks, so the serializer moves the data by
' calling getters when writing and setters when reading. Optional value-type members come in pairs
' with an XmlIgnore'd ...Specified flag, which decides whether the element is written and records
' whether it was read; reference members are left out when Nothing. Bank classes hold arrays of
' their member units. The line hierarchy runs from mspLineObject through mspConnectivityLine and
' mspElectricLine down to ohPrimaryLine, and XmlInclude attributes let the serializer recognise
' subclasses where a base type is declared.
Imports System.Xml.Serialization


Namespace OD_OA
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Diagnostics.DebuggerStepThroughAttribute()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class transformerBank
        Inherits mspBankObject

        ''' <summary>
        ''' Backing store for wdgCode. It pairs with wdgCodeFieldSpecified because XmlSerializer
        ''' writes the wdgCode element only when the matching Specified property is True, which
        ''' makes this member optional in the XML. Every flagged field in these classes follows the
        ''' same pairing.
        ''' </summary>
        Private wdgCodeField As wdgCode
        ''' <summary>
        ''' Starts False, so a new bank writes no wdgCode element until a caller also sets
        ''' wdgCodeSpecified to True. When reading, the serializer sets it True only if the element
        ''' was present.
        ''' </summary>
        Private wdgCodeFieldSpecified As Boolean
    
        ''' <summary>
        ''' String members carry no flag. A Nothing value leaves the transDescr element out, and a
        ''' document without that element leaves this field Nothing.
        ''' </summary>
        Private transDescrField As String
    
        ''' <summary>
        ''' Optional like wdgCode. mountingField keeps its type's default until assigned, and even
        ''' that default is written only if mountingFieldSpecified is True.
        ''' </summary>
        Private mountingField As mounting
        Private mountingFieldSpecified As Boolean
    
        ''' <summary>
        ''' vInputField defaults to 0, so after reading XML with no vInput element the value is 0
        ''' and the flag is False. Callers must test vInputSpecified, not the number, to tell a
        ''' missing value from a real zero.
        ''' </summary>
        Private vInputField As Single
        Private vInputFieldSpecified As Boolean
    
        ''' <summary>
        ''' Worked case: setting vOut to 240 alone changes nothing in the output, because
        ''' vOutFieldSpecified is still False. Once vOutSpecified is set True, the element is
        ''' written carrying 240.
        ''' </summary>
        Private vOutField As Single
        Private vOutFieldSpecified As Boolean
    
        ''' <summary>
        ''' sourceSideConfigField follows the same rule: its value is never written unless
        ''' sourceSideConfigFieldSpecified is True.
        ''' </summary>
        Private sourceSideConfigField As config
        Private sourceSideConfigFieldSpecified As Boolean
    
        ''' <summary>
        ''' tertVolts and tertChild are independent members. Setting one neither sets nor clears the
        ''' other, and nothing here checks that they agree.
        ''' </summary>
        Private tertVoltsField As Single
        Private tertVoltsFieldSpecified As Boolean
    
        ''' <summary>
        ''' A reference with no Specified flag, so Nothing means no tertChild element is written and
        ''' a document without it leaves this Nothing.
        ''' </summary>
        Private tertChildField As objectRef
    
        ''' <summary>
        ''' vOutNom and vOutNomTertiary each have their own flag; marking one as specified does not
        ''' mark the other.
        ''' </summary>
        Private vOutNomField As Single
        Private vOutNomFieldSpecified As Boolean
    
        Private vOutNomTertiaryField As Single
        Private vOutNomTertiaryFieldSpecified As Boolean
    
        ''' <summary>
        ''' Plain text with no flag; Nothing omits the secProt element.
        ''' </summary>
        Private secProtField As String
    
        ''' <summary>
        ''' secVolt is stored apart from vOut and vOutNom, and no code here keeps these voltage
        ''' members consistent with one another.
        ''' </summary>
        Private secVoltField As Single
        Private secVoltFieldSpecified As Boolean
    
        ''' <summary>
        ''' Optional single-precision value. Single holds about seven significant digits, so longer
        ''' values are rounded when assigned.
        ''' </summary>
        Private ratedVoltField As Single
        Private ratedVoltFieldSpecified As Boolean
    
        ''' <summary>
        ''' As with secProt, a Nothing value omits priProt.
        ''' </summary>
        Private priProtField As String
    
        ''' <summary>
        ''' Units in the bank, written as a transformerList wrapper element holding one transformer
        ''' element per entry. Nothing omits the wrapper. Because IsNullable is False on the item
        ''' attribute, Nothing entries inside the array get no element, so they do not survive a
        ''' round trip.
        ''' </summary>
        Private transformerListField() As transformer

        '''<remarks/>
        Public Property wdgCode() As wdgCode
            Get
                ' Returns the stored value unchanged; no default is substituted when
                ' wdgCodeSpecified is False.
                Return Me.wdgCodeField
            End Get
            Set(Value As wdgCode)
                ' Assignment leaves wdgCodeFieldSpecified untouched, so callers writing wdgCode
                ' for output must set wdgCodeSpecified as well.
                Me.wdgCodeField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property wdgCodeSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML. XmlSerializer still consults it
                ' by name, pairing wdgCodeSpecified with wdgCode.
                Return Me.wdgCodeFieldSpecified
            End Get
            Set(Value As Boolean)
                ' Setting False after a value was assigned hides wdgCode from output but keeps the
                ' stored value, so the value is written again if the flag goes back to True.
                Me.wdgCodeFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property transDescr() As String
            Get
                ' Returns the string as stored, with no trimming or other handling.
                Return Me.transDescrField
            End Get
            Set(Value As String)
                Me.transDescrField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property mounting() As mounting
            Get
                Return Me.mountingField
            End Get
            Set(Value As mounting)
                ' No validation: whatever mounting value is passed is stored and, if flagged,
                ' written.
                Me.mountingField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property mountingSpecified() As Boolean
            Get
                ' The serializer reads this flag when writing; mounting appears in the output only
                ' if it returns True.
                Return Me.mountingFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.mountingFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property vInput() As Single
            Get
                Return Me.vInputField
            End Get
            Set(Value As Single)
                ' Accepts any Single, including negatives, NaN and infinities; none is rejected
                ' here.
                Me.vInputField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property vInputSpecified() As Boolean
            Get
                Return Me.vInputFieldSpecified
            End Get
            Set(Value As Boolean)
                ' The serializer sets this True when a vInput element is read. Code that builds a
                ' bank by hand must set it itself.
                Me.vInputFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property vOut() As Single
            Get
                Return Me.vOutField
            End Get
            Set(Value As Single)
                Me.vOutField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property vOutSpecified() As Boolean
            Get
                Return Me.vOutFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.vOutFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property sourceSideConfig() As config
            Get
                Return Me.sourceSideConfigField
            End Get
            Set(Value As config)
                ' Stores the value only; the flag for sourceSideConfig must be set separately.
                Me.sourceSideConfigField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property sourceSideConfigSpecified() As Boolean
            Get
                Return Me.sourceSideConfigFieldSpecified
            End Get
            Set(Value As Boolean)
                ' Clearing this flag removes sourceSideConfig from the next output without
                ' changing the stored value.
                Me.sourceSideConfigFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property tertVolts() As Single
            Get
                Return Me.tertVoltsField
            End Get
            Set(Value As Single)
                Me.tertVoltsField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property tertVoltsSpecified() As Boolean
            Get
                Return Me.tertVoltsFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.tertVoltsFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property tertChild() As objectRef
            Get
                Return Me.tertChildField
            End Get
            Set(Value As objectRef)
                Me.tertChildField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property vOutNom() As Single
            Get
                Return Me.vOutNomField
            End Get
            Set(Value As Single)
                ' vOutNom is stored without any link to vOut; changing one leaves the other, and
                ' both flags, as they were.
                Me.vOutNomField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property vOutNomSpecified() As Boolean
            Get
                Return Me.vOutNomFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.vOutNomFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property vOutNomTertiary() As Single
            Get
                Return Me.vOutNomTertiaryField
            End Get
            Set(Value As Single)
                Me.vOutNomTertiaryField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property vOutNomTertiarySpecified() As Boolean
            Get
                Return Me.vOutNomTertiaryFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.vOutNomTertiaryFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property secProt() As String
            Get
                Return Me.secProtField
            End Get
            Set(Value As String)
                Me.secProtField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property secVolt() As Single
            Get
                Return Me.secVoltField
            End Get
            Set(Value As Single)
                ' No check against ratedVolt or vOut; any Single is kept.
                Me.secVoltField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property secVoltSpecified() As Boolean
            Get
                Return Me.secVoltFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.secVoltFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ratedVolt() As Single
            Get
                Return Me.ratedVoltField
            End Get
            Set(Value As Single)
                Me.ratedVoltField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ratedVoltSpecified() As Boolean
            Get
                Return Me.ratedVoltFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.ratedVoltFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property priProt() As String
            Get
                Return Me.priProtField
            End Get
            Set(Value As String)
                Me.priProtField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)>
        Public Property transformerList() As transformer()
            Get
                ' Returns the array itself. Since arrays are reference types, replacing an entry
                ' through the returned array changes this bank's list, while adding units means
                ' assigning a new, larger array.
                Return Me.transformerListField
            End Get
            Set(Value As transformer())
                ' Stores the given array reference as is, so the caller and the bank then share
                ' one array.
                Me.transformerListField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Diagnostics.DebuggerStepThroughAttribute()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class transformer
        Inherits mspObject
    
        ''' <summary>
        ''' Identification strings for one unit. Each is optional and is omitted from the XML when
        ''' Nothing.
        ''' </summary>
        Private facilityIDField As String
    
        Private manufacturerField As String
    
        Private serialNumberField As String
    
        ''' <summary>
        ''' kva with its flag: a unit read from XML without kva has 0 here and kvaFieldSpecified
        ''' False.
        ''' </summary>
        Private kvaField As Single
        Private kvaFieldSpecified As Boolean
    
        Private xfmrTypeField As String
    
        Private statusField As String
    
        ''' <summary>
        ''' phases is a 64-bit Long with its own flag, stored apart from phase below. Setting one
        ''' does not update the other, so nothing keeps a count such as 3 in step with the phase
        ''' value.
        ''' </summary>
        Private phasesField As Long
        Private phasesFieldSpecified As Boolean
    
        ''' <summary>
        ''' phase is typed phaseCd, whereas the regulator classes use mspPhase for their phase
        ''' members; the two are distinct types.
        ''' </summary>
        Private phaseField As phaseCd
        Private phaseFieldSpecified As Boolean
    
        ''' <summary>
        ''' impedance is stored as given, with no unit or range check.
        ''' </summary>
        Private impedanceField As Single
        Private impedanceFieldSpecified As Boolean
    
        ''' <summary>
        ''' nLLoss and fLLoss are independent optional members; flagging one does not flag the
        ''' other.
        ''' </summary>
        Private nLLossField As Single
        Private nLLossFieldSpecified As Boolean
    
        Private fLLossField As Single
        Private fLLossFieldSpecified As Boolean
    
        ''' <summary>
        ''' price keeps single precision, so a large amount such as 123456.78 is held as roughly
        ''' 123456.8.
        ''' </summary>
        Private priceField As Single
        Private priceFieldSpecified As Boolean
    
        ''' <summary>
        ''' priVoltsLo and priVoltsHi are not ordered by the code. A low of 7200 and a high of 7000
        ''' are both accepted and written unchanged.
        ''' </summary>
        Private priVoltsLoField As Single
        Private priVoltsLoFieldSpecified As Boolean
    
        Private priVoltsHiField As Single
        Private priVoltsHiFieldSpecified As Boolean
    
        ''' <summary>
        ''' secVoltsLo and secVoltsHi follow the same rules as priVoltsLo and priVoltsHi: each has
        ''' its own flag, and there is no low-to-high check.
        ''' </summary>
        Private secVoltsLoField As Single
        Private secVoltsLoFieldSpecified As Boolean
    
        Private secVoltsHiField As Single
        Private secVoltsHiFieldSpecified As Boolean
    
        ''' <summary>
        ''' mfgDateField defaults to Date.MinValue, and that value is written only if
        ''' mfgDateFieldSpecified is True. Check the flag rather than comparing against MinValue.
        ''' </summary>
        Private mfgDateField As Date
        Private mfgDateFieldSpecified As Boolean
    
        ''' <summary>
        ''' pcb is free text, so any string the caller stores is written as is; Nothing omits it.
        ''' </summary>
        Private pcbField As String
    
        Private eaEquipmentField As String
    
        ''' <summary>
        ''' Test records for this unit, written as a pcbTestList wrapper with one element per
        ''' testInstance. Nothing entries are dropped because IsNullable is False.
        ''' </summary>
        Private pcbTestListField() As testInstance
    
        '''<remarks/>
        Public Property facilityID() As String
            Get
                Return Me.facilityIDField
            End Get
            Set(Value As String)
                Me.facilityIDField = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property manufacturer() As String
            Get
                Return Me.manufacturerField
            End Get
            Set(Value As String)
                Me.manufacturerField = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property serialNumber() As String
            Get
                Return Me.serialNumberField
            End Get
            Set(Value As String)
                Me.serialNumberField = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property kva() As Single
            Get
                Return Me.kvaField
            End Get
            Set(Value As Single)
                ' No range check: a negative kva is stored and written like any other value.
                Me.kvaField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property kvaSpecified() As Boolean
            Get
                ' Reading a transformer element that contains kva sets this True through the
                ' setter.
                Return Me.kvaFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.kvaFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property xfmrType() As String
            Get
                Return Me.xfmrTypeField
            End Get
            Set(Value As String)
                Me.xfmrTypeField = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set(Value As String)
                Me.statusField = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property phases() As Long
            Get
                Return Me.phasesField
            End Get
            Set(Value As Long)
                ' Stores any Long, including 0 or negative counts; the serializer writes it only
                ' when phasesSpecified is True.
                Me.phasesField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property phasesSpecified() As Boolean
            Get
                Return Me.phasesFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.phasesFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property phase() As phaseCd
            Get
                Return Me.phaseField
            End Get
            Set(Value As phaseCd)
                Me.phaseField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property phaseSpecified() As Boolean
            Get
                ' Separate from phasesSpecified, so a unit can have phase written without phases.
                Return Me.phaseFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.phaseFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property impedance() As Single
            Get
                Return Me.impedanceField
            End Get
            Set(Value As Single)
                Me.impedanceField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property impedanceSpecified() As Boolean
            Get
                Return Me.impedanceFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.impedanceFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property nLLoss() As Single
            Get
                Return Me.nLLossField
            End Get
            Set(Value As Single)
                Me.nLLossField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property nLLossSpecified() As Boolean
            Get
                Return Me.nLLossFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.nLLossFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property fLLoss() As Single
            Get
                Return Me.fLLossField
            End Get
            Set(Value As Single)
                Me.fLLossField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property fLLossSpecified() As Boolean
            Get
                Return Me.fLLossFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.fLLossFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property price() As Single
            Get
                Return Me.priceField
            End Get
            Set(Value As Single)
                Me.priceField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property priceSpecified() As Boolean
            Get
                Return Me.priceFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.priceFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property priVoltsLo() As Single
            Get
                Return Me.priVoltsLoField
            End Get
            Set(Value As Single)
                Me.priVoltsLoField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property priVoltsLoSpecified() As Boolean
            Get
                Return Me.priVoltsLoFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.priVoltsLoFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property priVoltsHi() As Single
            Get
                Return Me.priVoltsHiField
            End Get
            Set(Value As Single)
                Me.priVoltsHiField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property priVoltsHiSpecified() As Boolean
            Get
                Return Me.priVoltsHiFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.priVoltsHiFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property secVoltsLo() As Single
            Get
                Return Me.secVoltsLoField
            End Get
            Set(Value As Single)
                Me.secVoltsLoField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property secVoltsLoSpecified() As Boolean
            Get
                Return Me.secVoltsLoFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.secVoltsLoFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property secVoltsHi() As Single
            Get
                Return Me.secVoltsHiField
            End Get
            Set(Value As Single)
                Me.secVoltsHiField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property secVoltsHiSpecified() As Boolean
            Get
                Return Me.secVoltsHiFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.secVoltsHiFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>
        Public Property mfgDate() As Date
            Get
                ' DataType date makes the serializer write only the calendar day. A value holding
                ' an afternoon time comes back from a round trip at midnight of the same day.
                Return Me.mfgDateField
            End Get
            Set(Value As Date)
                ' The time part is kept in memory after assignment and is lost only when
                ' serialized.
                Me.mfgDateField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property mfgDateSpecified() As Boolean
            Get
                Return Me.mfgDateFieldSpecified
            End Get
            Set(Value As Boolean)
                ' Set this True together with mfgDate, or the date is not written.
                Me.mfgDateFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property pcb() As String
            Get
                Return Me.pcbField
            End Get
            Set(Value As String)
                Me.pcbField = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property eaEquipment() As String
            Get
                Return Me.eaEquipmentField
            End Get
            Set(Value As String)
                Me.eaEquipmentField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)>
        Public Property pcbTestList() As testInstance()
            Get
                Return Me.pcbTestListField
            End Get
            Set(Value As testInstance())
                Me.pcbTestListField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Diagnostics.DebuggerStepThroughAttribute()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class regulatorBank
        Inherits mspBankObject
    
        ''' <summary>
        ''' regType and wdgType are plain strings with no flags; Nothing omits each element.
        ''' </summary>
        Private regTypeField As String
    
        ''' <summary>
        ''' ctrlPhase is optional: its value reaches the XML only when ctrlPhaseFieldSpecified is
        ''' True.
        ''' </summary>
        Private ctrlPhaseField As mspPhase
        Private ctrlPhaseFieldSpecified As Boolean
    
        Private wdgTypeField As String
    
        ''' <summary>
        ''' Units of the bank, written as a regulatorList wrapper with one regulator element per
        ''' non-Nothing entry. Each regulator's own phase is stored separately, and nothing here
        ''' ties it to ctrlPhase.
        ''' </summary>
        Private regulatorListField() As regulator
    
        '''<remarks/>
        Public Property regType() As String
            Get
                Return Me.regTypeField
            End Get
            Set(Value As String)
                Me.regTypeField = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property ctrlPhase() As mspPhase
            Get
                Return Me.ctrlPhaseField
            End Get
            Set(Value As mspPhase)
                ' Assignment does not set ctrlPhaseSpecified.
                Me.ctrlPhaseField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ctrlPhaseSpecified() As Boolean
            Get
                Return Me.ctrlPhaseFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.ctrlPhaseFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property wdgType() As String
            Get
                Return Me.wdgTypeField
            End Get
            Set(Value As String)
                Me.wdgTypeField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)>
        Public Property regulatorList() As regulator()
            Get
                Return Me.regulatorListField
            End Get
            Set(Value As regulator())
                ' Stores the array reference, so the caller and the bank share it afterwards.
                Me.regulatorListField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Diagnostics.DebuggerStepThroughAttribute()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class regulator
        Inherits mspObject
    
        ''' <summary>
        ''' eaEquipment is text with no flag, kept apart from the transformer member of the same
        ''' name.
        ''' </summary>
        Private eaEquipmentField As String
    
        ''' <summary>
        ''' This vOut belongs to a single regulator and is separate from transformerBank.vOut; both
        ''' follow the same Specified rule.
        ''' </summary>
        Private vOutField As Single
        Private vOutFieldSpecified As Boolean
    
        ''' <summary>
        ''' ldcR and ldcX each have their own flag, so one can be written without the other.
        ''' </summary>
        Private ldcRField As Single
        Private ldcRFieldSpecified As Boolean
    
        Private ldcXField As Single
        Private ldcXFieldSpecified As Boolean
    
        ''' <summary>
        ''' fhHi and fhLo are not ordered by the code; an fhLo above fhHi is accepted and written as
        ''' given.
        ''' </summary>
        Private fhHiField As Single
        Private fhHiFieldSpecified As Boolean
    
        Private fhLoField As Single
        Private fhLoFieldSpecified As Boolean
    
        ''' <summary>
        ''' phase uses mspPhase, the same type as regulatorBank.ctrlPhase, so the two can be
        ''' compared directly.
        ''' </summary>
        Private phaseField As mspPhase
        Private phaseFieldSpecified As Boolean
    
        ''' <summary>
        ''' kva is optional like transformer.kva: 0 with a False flag means no kva was read or set.
        ''' </summary>
        Private kvaField As Single
        Private kvaFieldSpecified As Boolean
    
        '''<remarks/>
        Public Property eaEquipment() As String
            Get
                Return Me.eaEquipmentField
            End Get
            Set(Value As String)
                Me.eaEquipmentField = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property vOut() As Single
            Get
                Return Me.vOutField
            End Get
            Set(Value As Single)
                Me.vOutField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property vOutSpecified() As Boolean
            Get
                Return Me.vOutFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.vOutFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property ldcR() As Single
            Get
                Return Me.ldcRField
            End Get
            Set(Value As Single)
                Me.ldcRField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ldcRSpecified() As Boolean
            Get
                Return Me.ldcRFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.ldcRFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property ldcX() As Single
            Get
                Return Me.ldcXField
            End Get
            Set(Value As Single)
                Me.ldcXField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ldcXSpecified() As Boolean
            Get
                Return Me.ldcXFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.ldcXFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property fhHi() As Single
            Get
                Return Me.fhHiField
            End Get
            Set(Value As Single)
                Me.fhHiField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property fhHiSpecified() As Boolean
            Get
                Return Me.fhHiFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.fhHiFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property fhLo() As Single
            Get
                Return Me.fhLoField
            End Get
            Set(Value As Single)
                Me.fhLoField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property fhLoSpecified() As Boolean
            Get
                Return Me.fhLoFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.fhLoFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property phase() As mspPhase
            Get
                Return Me.phaseField
            End Get
            Set(Value As mspPhase)
                ' Stored without comparison to the bank's ctrlPhase.
                Me.phaseField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property phaseSpecified() As Boolean
            Get
                Return Me.phaseFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.phaseFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property kva() As Single
            Get
                Return Me.kvaField
            End Get
            Set(Value As Single)
                Me.kvaField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property kvaSpecified() As Boolean
            Get
                Return Me.kvaFieldSpecified
            End Get
            Set(Value As Boolean)
                ' Set True to include kva when writing; reading sets it only when a kva element is
                ' present.
                Me.kvaFieldSpecified = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Diagnostics.DebuggerStepThroughAttribute()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class switchDeviceBank
        Inherits mspSwitchingBank
    
        ''' <summary>
        ''' Devices in the bank, typed by the mspSwitchingDevice base class; the bank's other
        ''' members come from mspSwitchingBank. Written as a mspSwitchDeviceList wrapper, with
        ''' Nothing entries skipped.
        ''' </summary>
        Private mspSwitchDeviceListField() As mspSwitchingDevice
    
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)>
        Public Property mspSwitchDeviceList() As mspSwitchingDevice()
            Get
                Return Me.mspSwitchDeviceListField
            End Get
            Set(Value As mspSwitchingDevice())
                ' Stores the given array without copying, so later changes made through the
                ' caller's variable appear in this bank.
                Me.mspSwitchDeviceListField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Diagnostics.DebuggerStepThroughAttribute()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class pole
        Inherits mspPointObject
    
        ''' <summary>
        ''' poleHeight is a 64-bit Long with its own flag. 0 with the flag False means absent, while
        ''' 0 with the flag True is written as 0.
        ''' </summary>
        Private poleHeightField As Long
        Private poleHeightFieldSpecified As Boolean
    
        ''' <summary>
        ''' poleClass and poleType are optional typed values, each written only when its own flag is
        ''' True.
        ''' </summary>
        Private poleClassField As poleClass
        Private poleClassFieldSpecified As Boolean
    
        Private poleTypeField As poleType
        Private poleTypeFieldSpecified As Boolean
    
        ''' <summary>
        ''' poleNumber, manufacturer and owner are strings with no flags; Nothing omits each
        ''' element.
        ''' </summary>
        Private poleNumberField As String
    
        Private manufacturerField As String
    
        ''' <summary>
        ''' mfgDate and inspDate both use DataType date, so only the day is written, and each has
        ''' its own flag.
        ''' </summary>
        Private mfgDateField As Date
        Private mfgDateFieldSpecified As Boolean
    
        Private ownerField As String
    
        ''' <summary>
        ''' treatment follows the flag rule: its value stays unwritten until treatmentFieldSpecified
        ''' is True.
        ''' </summary>
        Private treatmentField As treatment
        Private treatmentFieldSpecified As Boolean
    
        ''' <summary>
        ''' No order is enforced between inspDate and mfgDate; an inspDate earlier than mfgDate is
        ''' accepted.
        ''' </summary>
        Private inspDateField As Date
        Private inspDateFieldSpecified As Boolean
    
        ''' <summary>
        ''' poleUse is optional and independent of jointUseList; setting one does not fill the
        ''' other.
        ''' </summary>
        Private poleUseField As poleUseCode
        Private poleUseFieldSpecified As Boolean
    
        ''' <summary>
        ''' Written as a jointUseList wrapper with one element per non-Nothing entry. Nothing for
        ''' the whole array omits the wrapper.
        ''' </summary>
        Private jointUseListField() As jointUse
    

        '''<remarks/>
        Public Property poleHeight() As Long
            Get
                Return Me.poleHeightField
            End Get
            Set(Value As Long)
                ' Any Long is accepted, including negative heights.
                Me.poleHeightField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property poleHeightSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag out of the XML; it only controls whether poleHeight is
                ' written.
                Return Me.poleHeightFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.poleHeightFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property poleClass() As poleClass
            Get
                Return Me.poleClassField
            End Get
            Set(Value As poleClass)
                Me.poleClassField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property poleClassSpecified() As Boolean
            Get
                Return Me.poleClassFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.poleClassFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property poleType() As poleType
            Get
                Return Me.poleTypeField
            End Get
            Set(Value As poleType)
                Me.poleTypeField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property poleTypeSpecified() As Boolean
            Get
                Return Me.poleTypeFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.poleTypeFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property poleNumber() As String
            Get
                Return Me.poleNumberField
            End Get
            Set(Value As String)
                Me.poleNumberField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property manufacturer() As String
            Get
                Return Me.manufacturerField
            End Get
            Set(Value As String)
                Me.manufacturerField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>
        Public Property mfgDate() As Date
            Get
                Return Me.mfgDateField
            End Get
            Set(Value As Date)
                ' Keeps the full Date including its time; only serialization trims it to the day.
                Me.mfgDateField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property mfgDateSpecified() As Boolean
            Get
                Return Me.mfgDateFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.mfgDateFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property owner() As String
            Get
                Return Me.ownerField
            End Get
            Set(Value As String)
                Me.ownerField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property treatment() As treatment
            Get
                Return Me.treatmentField
            End Get
            Set(Value As treatment)
                Me.treatmentField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property treatmentSpecified() As Boolean
            Get
                Return Me.treatmentFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.treatmentFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>
        Public Property inspDate() As Date
            Get
                Return Me.inspDateField
            End Get
            Set(Value As Date)
                ' As with mfgDate, any time of day assigned here is dropped on output.
                Me.inspDateField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property inspDateSpecified() As Boolean
            Get
                Return Me.inspDateFieldSpecified
            End Get
            Set(Value As Boolean)
                ' Must be set True for inspDate to appear in the XML.
                Me.inspDateFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property poleUse() As poleUseCode
            Get
                Return Me.poleUseField
            End Get
            Set(Value As poleUseCode)
                Me.poleUseField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property poleUseSpecified() As Boolean
            Get
                Return Me.poleUseFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.poleUseFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)>
        Public Property jointUseList() As jointUse()
            Get
                Return Me.jointUseListField
            End Get
            Set(Value As jointUse())
                Me.jointUseListField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Diagnostics.DebuggerStepThroughAttribute()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class powerSystemDevice
        Inherits mspPointObject
    
        ''' <summary>
        ''' The only member beyond those inherited from mspPointObject; Nothing omits
        ''' deviceDescription from the XML.
        ''' </summary>
        Private deviceDescriptionField As String
    
        '''<remarks/>
        Public Property deviceDescription() As String
            Get
                Return Me.deviceDescriptionField
            End Get
            Set(Value As String)
                ' Stores the text as given, with no length limit applied here.
                Me.deviceDescriptionField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Diagnostics.DebuggerStepThroughAttribute()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class riser
        Inherits mspPointObject
    
        ''' <summary>
        ''' constType and material are unflagged strings; Nothing omits each.
        ''' </summary>
        Private constTypeField As String
    
        ''' <summary>
        ''' riserHeight is optional: 0 with riserHeightFieldSpecified False means no height was
        ''' given, so read the flag before trusting the number.
        ''' </summary>
        Private riserHeightField As Long
        Private riserHeightFieldSpecified As Boolean
    
        Private materialField As String
    
        '''<remarks/>
        Public Property constType() As String
            Get
                Return Me.constTypeField
            End Get
            Set(Value As String)
                Me.constTypeField = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property riserHeight() As Long
            Get
                Return Me.riserHeightField
            End Get
            Set(Value As Long)
                ' Accepts any Long, including negatives.
                Me.riserHeightField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property riserHeightSpecified() As Boolean
            Get
                Return Me.riserHeightFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.riserHeightFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property material() As String
            Get
                Return Me.materialField
            End Get
            Set(Value As String)
                Me.materialField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Diagnostics.DebuggerStepThroughAttribute()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class streetLight
        Inherits mspPointObject
    
        ''' <summary>
        ''' lightType is free text; Nothing omits it.
        ''' </summary>
        Private lightTypeField As String
    
        ''' <summary>
        ''' wattage is a whole-number Long, so fractional values cannot be stored. It is written
        ''' only when wattageFieldSpecified is True.
        ''' </summary>
        Private wattageField As Long
        Private wattageFieldSpecified As Boolean
    
        ''' <summary>
        ''' brightness is a Single with its own flag, independent of wattage; neither value is
        ''' derived from the other.
        ''' </summary>
        Private brightnessField As Single
        Private brightnessFieldSpecified As Boolean
    
        ''' <summary>
        ''' transformerBankID is just a string. Nothing here looks up or checks that a
        ''' transformerBank with this ID exists.
        ''' </summary>
        Private transformerBankIDField As String
    
        '''<remarks/>
        Public Property lightType() As String
            Get
                Return Me.lightTypeField
            End Get
            Set(Value As String)
                Me.lightTypeField = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property wattage() As Long
            Get
                Return Me.wattageField
            End Get
            Set(Value As Long)
                Me.wattageField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property wattageSpecified() As Boolean
            Get
                Return Me.wattageFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.wattageFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property brightness() As Single
            Get
                Return Me.brightnessField
            End Get
            Set(Value As Single)
                Me.brightnessField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property brightnessSpecified() As Boolean
            Get
                Return Me.brightnessFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.brightnessFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property transformerBankID() As String
            Get
                Return Me.transformerBankIDField
            End Get
            Set(Value As String)
                Me.transformerBankIDField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Diagnostics.DebuggerStepThroughAttribute()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class primaryCabinet
        Inherits mspPointObject
    
        ''' <summary>
        ''' structType is unflagged text; Nothing omits it.
        ''' </summary>
        Private structTypeField As String
    
        ''' <summary>
        ''' References to the cabinet's contents, written inside a cabinetContentsList wrapper whose
        ''' children are named cabinetContentsItem, as the item attribute sets.
        ''' </summary>
        Private cabinetContentsListField() As objectRef
    
        '''<remarks/>
        Public Property structType() As String
            Get
                Return Me.structTypeField
            End Get
            Set(Value As String)
                Me.structTypeField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("cabinetContentsItem", IsNullable:=False)>
        Public Property cabinetContentsList() As objectRef()
            Get
                ' Returns the array itself, so changes made through it change this cabinet.
                Return Me.cabinetContentsListField
            End Get
            Set(Value As objectRef())
                ' A Nothing entry in the assigned array writes no cabinetContentsItem, so reading
                ' the XML back yields a shorter array.
                Me.cabinetContentsListField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Diagnostics.DebuggerStepThroughAttribute()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class ohPrimaryLine
        Inherits mspElectricLine
    
        ''' <summary>
        ''' operVolt is the only numeric member added here; like the others, it is written only when
        ''' operVoltFieldSpecified is True.
        ''' </summary>
        Private operVoltField As Single
        Private operVoltFieldSpecified As Boolean
    
        ''' <summary>
        ''' condPerPhase is held as a String even though its XML type is nonNegativeInteger, so it
        ''' is stored and written as text and is not parsed into a number here.
        ''' </summary>
        Private condPerPhaseField As String
    
        ''' <summary>
        ''' lengthSrc is unflagged text; Nothing omits it.
        ''' </summary>
        Private lengthSrcField As String
    
        '''<remarks/>
        Public Property operVolt() As Single
            Get
                Return Me.operVoltField
            End Get
            Set(Value As Single)
                Me.operVoltField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property operVoltSpecified() As Boolean
            Get
                Return Me.operVoltFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.operVoltFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>
        Public Property condPerPhase() As String
            Get
                ' Callers wanting a number must parse the string themselves, turning "2" into 2,
                ' for example. A Nothing value omits the element.
                Return Me.condPerPhaseField
            End Get
            Set(Value As String)
                ' No check that the text is a nonnegative integer; the string is kept exactly as
                ' given.
                Me.condPerPhaseField = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property lengthSrc() As String
            Get
                Return Me.lengthSrcField
            End Get
            Set(Value As String)
                Me.lengthSrcField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Diagnostics.DebuggerStepThroughAttribute()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ugSecondaryLine))>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ohSecondaryLine))>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ugPrimaryLine))>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ohPrimaryLine))>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public MustInherit Class mspElectricLine
        Inherits mspConnectivityLine
    
        ''' <summary>
        ''' The class is MustInherit, so only its subclasses are created, and the XmlInclude
        ''' attributes let XmlSerializer handle those subclasses wherever mspElectricLine is the
        ''' declared type. phaseCode is optional under the usual flag rule.
        ''' </summary>
        Private phaseCodeField As phaseCd
        Private phaseCodeFieldSpecified As Boolean
    
        ''' <summary>
        ''' Conductors of the line, written as a conductorList wrapper with Nothing entries skipped.
        ''' </summary>
        Private conductorListField() As conductor
    
        ''' <summary>
        ''' condN is text with no flag, separate from conductorList; nothing keeps the two in
        ''' agreement.
        ''' </summary>
        Private condNField As String
    
        ''' <summary>
        ''' condLength defaults to 0 and is written only when condLengthFieldSpecified is True. No
        ''' code here derives it from complexLine.
        ''' </summary>
        Private condLengthField As Single
        Private condLengthFieldSpecified As Boolean
    
        ''' <summary>
        ''' constr is unflagged text; Nothing omits it.
        ''' </summary>
        Private constrField As String
    
        ''' <summary>
        ''' load holds an mspLoadGroup reference; Nothing omits the load element.
        ''' </summary>
        Private loadField As mspLoadGroup
    
        '''<remarks/>
        Public Property phaseCode() As phaseCd
            Get
                Return Me.phaseCodeField
            End Get
            Set(Value As phaseCd)
                ' Assignment leaves phaseCodeSpecified alone.
                Me.phaseCodeField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property phaseCodeSpecified() As Boolean
            Get
                Return Me.phaseCodeFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.phaseCodeFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)>
        Public Property conductorList() As conductor()
            Get
                Return Me.conductorListField
            End Get
            Set(Value As conductor())
                ' Stores the array reference without copying.
                Me.conductorListField = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property condN() As String
            Get
                Return Me.condNField
            End Get
            Set(Value As String)
                Me.condNField = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property condLength() As Single
            Get
                Return Me.condLengthField
            End Get
            Set(Value As Single)
                ' No range check, so negative lengths are kept.
                Me.condLengthField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property condLengthSpecified() As Boolean
            Get
                Return Me.condLengthFieldSpecified
            End Get
            Set(Value As Boolean)
                Me.condLengthFieldSpecified = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property constr() As String
            Get
                Return Me.constrField
            End Get
            Set(Value As String)
                Me.constrField = Value
            End Set
        End Property
    
        '''<remarks/>
        Public Property load() As mspLoadGroup
            Get
                Return Me.loadField
            End Get
            Set(Value As mspLoadGroup)
                Me.loadField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Diagnostics.DebuggerStepThroughAttribute()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(mspElectricLine))>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ugSecondaryLine))>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ohSecondaryLine))>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ugPrimaryLine))>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ohPrimaryLine))>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public MustInherit Class mspConnectivityLine
        Inherits mspLineObject
    
        ''' <summary>
        ''' Also MustInherit. Its XmlInclude list names mspElectricLine and the four concrete line
        ''' classes, so any of them can appear where this type is declared. gridLocation is
        ''' unflagged text.
        ''' </summary>
        Private gridLocationField As String
    
        ''' <summary>
        ''' annotationList is an array without a wrapper: the XmlElement attribute makes each entry
        ''' a repeated annotationList element directly inside the line.
        ''' </summary>
        Private annotationListField() As genericAnnotationFeature
    
        ''' <summary>
        ''' Items holds node and section references in one array. fromNodeID and toNodeID both carry
        ''' nodeIdentifier, so the object type alone cannot decide which element name to write.
        ''' </summary>
        Private itemsField() As Object
    
        ''' <summary>
        ''' Parallel to itemsField: entry i names the element for Items(i), so both arrays must have
        ''' the same length and order.
        ''' </summary>
        Private itemsElementNameField() As ItemsChoiceType1
    
        '''<remarks/>
        Public Property gridLocation() As String
            Get
                Return Me.gridLocationField
            End Get
            Set(Value As String)
                Me.gridLocationField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("annotationList")>
        Public Property annotationList() As genericAnnotationFeature()
            Get
                ' Returns the array itself; each entry is written as its own annotationList
                ' element.
                Return Me.annotationListField
            End Get
            Set(Value As genericAnnotationFeature())
                Me.annotationListField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("fromNodeID", GetType(nodeIdentifier)),
     System.Xml.Serialization.XmlElementAttribute("parentSectionID", GetType(objectRef)),
     System.Xml.Serialization.XmlElementAttribute("sectionID", GetType(String)),
     System.Xml.Serialization.XmlElementAttribute("toNodeID", GetType(nodeIdentifier)),
     System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>
        Public Property Items() As Object()
            Get
                ' Worked case: Items holding nodeA and then nodeB, with ItemsElementName holding
                ' the ItemsChoiceType1 values for fromNodeID and then toNodeID, writes a
                ' fromNodeID element for nodeA followed by a toNodeID element for nodeB. Swapping
                ' only the names swaps the two ends.
                Return Me.itemsField
            End Get
            Set(Value As Object())
                ' Replace ItemsElementName together with Items, so that entry i of each array
                ' still matches the other.
                Me.itemsField = Value
            End Set
        End Property
    
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ItemsElementName")>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ItemsElementName() As ItemsChoiceType1()
            Get
                ' XmlIgnore keeps this array from being written as elements of its own. The
                ' serializer uses it only through the XmlChoiceIdentifier on Items and fills it
                ' when reading.
                Return Me.itemsElementNameField
            End Get
            Set(Value As ItemsChoiceType1())
                Me.itemsElementNameField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")>
    <System.SerializableAttribute()>
    <System.Diagnostics.DebuggerStepThroughAttribute()>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(genericLineFeature))>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(mspConnectivityLine))>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(mspElectricLine))>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ugSecondaryLine))>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ohSecondaryLine))>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ugPrimaryLine))>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ohPrimaryLine))>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public MustInherit Class mspLineObject
        Inherits mspObject

        ''' <summary>
        ''' Root of this line hierarchy, MustInherit, with XmlInclude entries for genericLineFeature
        ''' and every connectivity and electric line class. Its one member, complexLine, holds a
        ''' LineStringType reference and is omitted when Nothing.
        ''' </summary>
        Private complexLineField As LineStringType

        '''<remarks/>
        Public Property complexLine() As LineStringType
            Get
                Return Me.complexLineField
            End Get
            Set(Value As LineStringType)
                ' Stored as given, with no check on its content.
                Me.complexLineField = Value
            End Set
        End Property
    End Class


End Namespace
