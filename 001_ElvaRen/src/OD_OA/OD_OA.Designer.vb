Imports System.Xml.Serialization

Namespace OD_OA

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class conductor

        Private conductorTypeField As String

        Private phaseField As mspPhase

        Private phaseFieldSpecified As Boolean

        Public Property conductorType() As String
            Get
                Return Me.conductorTypeField
            End Get
            Set
                Me.conductorTypeField = value
            End Set
        End Property

        Public Property phase() As mspPhase
            Get
                Return Me.phaseField
            End Get
            Set
                Me.phaseField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property phaseSpecified() As Boolean
            Get
                Return Me.phaseFieldSpecified
            End Get
            Set
                Me.phaseFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class jointUse

        Private companyIDField As String

        Private jUseTypeField As String

        Private jUseHeightField As Single

        Private jUseHeightFieldSpecified As Boolean

        Private isGuyedField As Boolean

        Private isGuyedFieldSpecified As Boolean

        Public Property companyID() As String
            Get
                Return Me.companyIDField
            End Get
            Set
                Me.companyIDField = value
            End Set
        End Property

        Public Property jUseType() As String
            Get
                Return Me.jUseTypeField
            End Get
            Set
                Me.jUseTypeField = value
            End Set
        End Property

        Public Property jUseHeight() As Single
            Get
                Return Me.jUseHeightField
            End Get
            Set
                Me.jUseHeightField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property jUseHeightSpecified() As Boolean
            Get
                Return Me.jUseHeightFieldSpecified
            End Get
            Set
                Me.jUseHeightFieldSpecified = value
            End Set
        End Property

        Public Property isGuyed() As Boolean
            Get
                Return Me.isGuyedField
            End Get
            Set
                Me.isGuyedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property isGuyedSpecified() As Boolean
            Get
                Return Me.isGuyedFieldSpecified
            End Get
            Set
                Me.isGuyedFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class utilityInfo

        Private ownerField As String

        Private districtField As String

        Private servLocField As String

        Private accountNumberField As String

        Private custIDField As String

        Private substationCodeField As String

        Private substationNameField As String

        Private feederField As String

        Private busField As String

        Private phaseCdField As phaseCd

        Private phaseCdFieldSpecified As Boolean

        Private eaLocField As eaLoc

        Private transformerBankIDField As String

        Public Property owner() As String
            Get
                Return Me.ownerField
            End Get
            Set
                Me.ownerField = value
            End Set
        End Property

        Public Property district() As String
            Get
                Return Me.districtField
            End Get
            Set
                Me.districtField = value
            End Set
        End Property

        Public Property servLoc() As String
            Get
                Return Me.servLocField
            End Get
            Set
                Me.servLocField = value
            End Set
        End Property

        Public Property accountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property

        Public Property custID() As String
            Get
                Return Me.custIDField
            End Get
            Set
                Me.custIDField = value
            End Set
        End Property

        Public Property substationCode() As String
            Get
                Return Me.substationCodeField
            End Get
            Set
                Me.substationCodeField = value
            End Set
        End Property

        Public Property substationName() As String
            Get
                Return Me.substationNameField
            End Get
            Set
                Me.substationNameField = value
            End Set
        End Property

        Public Property feeder() As String
            Get
                Return Me.feederField
            End Get
            Set
                Me.feederField = value
            End Set
        End Property

        Public Property bus() As String
            Get
                Return Me.busField
            End Get
            Set
                Me.busField = value
            End Set
        End Property

        Public Property phaseCd() As phaseCd
            Get
                Return Me.phaseCdField
            End Get
            Set
                Me.phaseCdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property phaseCdSpecified() As Boolean
            Get
                Return Me.phaseCdFieldSpecified
            End Get
            Set
                Me.phaseCdFieldSpecified = value
            End Set
        End Property

        Public Property eaLoc() As eaLoc
            Get
                Return Me.eaLocField
            End Get
            Set
                Me.eaLocField = value
            End Set
        End Property

        Public Property transformerBankID() As String
            Get
                Return Me.transformerBankIDField
            End Get
            Set
                Me.transformerBankIDField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class eaLoc
        Inherits objectRef
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(eaLoc)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class objectRef

        Private nameField As String

        Private nounField As System.Xml.XmlQualifiedName

        Private objectIDField As String

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property noun() As System.Xml.XmlQualifiedName
            Get
                Return Me.nounField
            End Get
            Set
                Me.nounField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property objectID() As String
            Get
                Return Me.objectIDField
            End Get
            Set
                Me.objectIDField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class nameplate

        Private khField As Single

        Private khFieldSpecified As Boolean

        Private krField As Single

        Private krFieldSpecified As Boolean

        Private frequencyField As frequency

        Private frequencyFieldSpecified As Boolean

        Private numberOfElementsField As numberOfElement

        Private numberOfElementsFieldSpecified As Boolean

        Private baseTypeField As baseType

        Private baseTypeFieldSpecified As Boolean

        Private accuracyClassField As String

        Private elementsVoltageField As elementsVoltage

        Private elementsVoltageFieldSpecified As Boolean

        Private supplyVoltageField As supplyVoltage

        Private supplyVoltageFieldSpecified As Boolean

        Private maxAmperageField As Single

        Private maxAmperageFieldSpecified As Boolean

        Private testAmperageField As Single

        Private testAmperageFieldSpecified As Boolean

        Private regRatioField As Single

        Private regRatioFieldSpecified As Boolean

        Private phasesField As Long

        Private phasesFieldSpecified As Boolean

        Private wiresField As Long

        Private wiresFieldSpecified As Boolean

        Private dialsField As Long

        Private dialsFieldSpecified As Boolean

        Private formField As String

        Private multiplierField As Long

        Private multiplierFieldSpecified As Boolean

        Private demandMultField As Single

        Private demandMultFieldSpecified As Boolean

        Private transformerRatioField As transformerRatio

        Private transponderIDField As String

        Public Property kh() As Single
            Get
                Return Me.khField
            End Get
            Set
                Me.khField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property khSpecified() As Boolean
            Get
                Return Me.khFieldSpecified
            End Get
            Set
                Me.khFieldSpecified = value
            End Set
        End Property

        Public Property kr() As Single
            Get
                Return Me.krField
            End Get
            Set
                Me.krField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property krSpecified() As Boolean
            Get
                Return Me.krFieldSpecified
            End Get
            Set
                Me.krFieldSpecified = value
            End Set
        End Property

        Public Property frequency() As frequency
            Get
                Return Me.frequencyField
            End Get
            Set
                Me.frequencyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property frequencySpecified() As Boolean
            Get
                Return Me.frequencyFieldSpecified
            End Get
            Set
                Me.frequencyFieldSpecified = value
            End Set
        End Property

        Public Property numberOfElements() As numberOfElement
            Get
                Return Me.numberOfElementsField
            End Get
            Set
                Me.numberOfElementsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property numberOfElementsSpecified() As Boolean
            Get
                Return Me.numberOfElementsFieldSpecified
            End Get
            Set
                Me.numberOfElementsFieldSpecified = value
            End Set
        End Property

        Public Property baseType() As baseType
            Get
                Return Me.baseTypeField
            End Get
            Set
                Me.baseTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property baseTypeSpecified() As Boolean
            Get
                Return Me.baseTypeFieldSpecified
            End Get
            Set
                Me.baseTypeFieldSpecified = value
            End Set
        End Property

        Public Property accuracyClass() As String
            Get
                Return Me.accuracyClassField
            End Get
            Set
                Me.accuracyClassField = value
            End Set
        End Property

        Public Property elementsVoltage() As elementsVoltage
            Get
                Return Me.elementsVoltageField
            End Get
            Set
                Me.elementsVoltageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property elementsVoltageSpecified() As Boolean
            Get
                Return Me.elementsVoltageFieldSpecified
            End Get
            Set
                Me.elementsVoltageFieldSpecified = value
            End Set
        End Property

        Public Property supplyVoltage() As supplyVoltage
            Get
                Return Me.supplyVoltageField
            End Get
            Set
                Me.supplyVoltageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property supplyVoltageSpecified() As Boolean
            Get
                Return Me.supplyVoltageFieldSpecified
            End Get
            Set
                Me.supplyVoltageFieldSpecified = value
            End Set
        End Property

        Public Property maxAmperage() As Single
            Get
                Return Me.maxAmperageField
            End Get
            Set
                Me.maxAmperageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property maxAmperageSpecified() As Boolean
            Get
                Return Me.maxAmperageFieldSpecified
            End Get
            Set
                Me.maxAmperageFieldSpecified = value
            End Set
        End Property

        Public Property testAmperage() As Single
            Get
                Return Me.testAmperageField
            End Get
            Set
                Me.testAmperageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property testAmperageSpecified() As Boolean
            Get
                Return Me.testAmperageFieldSpecified
            End Get
            Set
                Me.testAmperageFieldSpecified = value
            End Set
        End Property

        Public Property regRatio() As Single
            Get
                Return Me.regRatioField
            End Get
            Set
                Me.regRatioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property regRatioSpecified() As Boolean
            Get
                Return Me.regRatioFieldSpecified
            End Get
            Set
                Me.regRatioFieldSpecified = value
            End Set
        End Property

        Public Property phases() As Long
            Get
                Return Me.phasesField
            End Get
            Set
                Me.phasesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property phasesSpecified() As Boolean
            Get
                Return Me.phasesFieldSpecified
            End Get
            Set
                Me.phasesFieldSpecified = value
            End Set
        End Property

        Public Property wires() As Long
            Get
                Return Me.wiresField
            End Get
            Set
                Me.wiresField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property wiresSpecified() As Boolean
            Get
                Return Me.wiresFieldSpecified
            End Get
            Set
                Me.wiresFieldSpecified = value
            End Set
        End Property

        Public Property dials() As Long
            Get
                Return Me.dialsField
            End Get
            Set
                Me.dialsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dialsSpecified() As Boolean
            Get
                Return Me.dialsFieldSpecified
            End Get
            Set
                Me.dialsFieldSpecified = value
            End Set
        End Property

        Public Property form() As String
            Get
                Return Me.formField
            End Get
            Set
                Me.formField = value
            End Set
        End Property

        Public Property multiplier() As Long
            Get
                Return Me.multiplierField
            End Get
            Set
                Me.multiplierField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property multiplierSpecified() As Boolean
            Get
                Return Me.multiplierFieldSpecified
            End Get
            Set
                Me.multiplierFieldSpecified = value
            End Set
        End Property

        Public Property demandMult() As Single
            Get
                Return Me.demandMultField
            End Get
            Set
                Me.demandMultField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property demandMultSpecified() As Boolean
            Get
                Return Me.demandMultFieldSpecified
            End Get
            Set
                Me.demandMultFieldSpecified = value
            End Set
        End Property

        Public Property transformerRatio() As transformerRatio
            Get
                Return Me.transformerRatioField
            End Get
            Set
                Me.transformerRatioField = value
            End Set
        End Property

        Public Property transponderID() As String
            Get
                Return Me.transponderIDField
            End Get
            Set
                Me.transponderIDField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class complexNum

        Private rField As Single

        Private rFieldSpecified As Boolean

        Private xField As Single

        Private xFieldSpecified As Boolean

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property r() As Single
            Get
                Return Me.rField
            End Get
            Set
                Me.rField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property rSpecified() As Boolean
            Get
                Return Me.rFieldSpecified
            End Get
            Set
                Me.rFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property x() As Single
            Get
                Return Me.xField
            End Get
            Set
                Me.xField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property xSpecified() As Boolean
            Get
                Return Me.xFieldSpecified
            End Get
            Set
                Me.xFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class linkedTransformer

        Private bankIDField As String

        Private unitListField() As String

        Public Property bankID() As String
            Get
                Return Me.bankIDField
            End Get
            Set
                Me.bankIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("unitID", IsNullable:=false)>  _
        Public Property unitList() As String()
            Get
                Return Me.unitListField
            End Get
            Set
                Me.unitListField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class network

        Private boardDistField As String

        Private taxDistField As String

        Private franchiseDistField As String

        Private schoolDistField As String

        Private districtField As String

        Private substationCodeField As String

        Private feederField As String

        Private phaseCdField As phaseCd

        Private phaseCdFieldSpecified As Boolean

        Private eaLocField As eaLoc

        Private poleNoField As String

        Private sectionField As String

        Private townshipField As String

        Private rangeField As String

        Private linkedTransformerField As linkedTransformer

        Public Property boardDist() As String
            Get
                Return Me.boardDistField
            End Get
            Set
                Me.boardDistField = value
            End Set
        End Property

        Public Property taxDist() As String
            Get
                Return Me.taxDistField
            End Get
            Set
                Me.taxDistField = value
            End Set
        End Property

        Public Property franchiseDist() As String
            Get
                Return Me.franchiseDistField
            End Get
            Set
                Me.franchiseDistField = value
            End Set
        End Property

        Public Property schoolDist() As String
            Get
                Return Me.schoolDistField
            End Get
            Set
                Me.schoolDistField = value
            End Set
        End Property

        Public Property district() As String
            Get
                Return Me.districtField
            End Get
            Set
                Me.districtField = value
            End Set
        End Property

        Public Property substationCode() As String
            Get
                Return Me.substationCodeField
            End Get
            Set
                Me.substationCodeField = value
            End Set
        End Property

        Public Property feeder() As String
            Get
                Return Me.feederField
            End Get
            Set
                Me.feederField = value
            End Set
        End Property

        Public Property phaseCd() As phaseCd
            Get
                Return Me.phaseCdField
            End Get
            Set
                Me.phaseCdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property phaseCdSpecified() As Boolean
            Get
                Return Me.phaseCdFieldSpecified
            End Get
            Set
                Me.phaseCdFieldSpecified = value
            End Set
        End Property

        Public Property eaLoc() As eaLoc
            Get
                Return Me.eaLocField
            End Get
            Set
                Me.eaLocField = value
            End Set
        End Property

        Public Property poleNo() As String
            Get
                Return Me.poleNoField
            End Get
            Set
                Me.poleNoField = value
            End Set
        End Property

        Public Property section() As String
            Get
                Return Me.sectionField
            End Get
            Set
                Me.sectionField = value
            End Set
        End Property

        Public Property township() As String
            Get
                Return Me.townshipField
            End Get
            Set
                Me.townshipField = value
            End Set
        End Property

        Public Property range() As String
            Get
                Return Me.rangeField
            End Get
            Set
                Me.rangeField = value
            End Set
        End Property

        Public Property linkedTransformer() As linkedTransformer
            Get
                Return Me.linkedTransformerField
            End Get
            Set
                Me.linkedTransformerField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class testInstance

        Private testDateField As Date

        Private testDateFieldSpecified As Boolean

        Private pcbClassField As String

        Private sampleNumberField As String

        Private commentField As String

        Public Property testDate() As Date
            Get
                Return Me.testDateField
            End Get
            Set
                Me.testDateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property testDateSpecified() As Boolean
            Get
                Return Me.testDateFieldSpecified
            End Get
            Set
                Me.testDateFieldSpecified = value
            End Set
        End Property

        Public Property pcbClass() As String
            Get
                Return Me.pcbClassField
            End Get
            Set
                Me.pcbClassField = value
            End Set
        End Property

        Public Property sampleNumber() As String
            Get
                Return Me.sampleNumberField
            End Get
            Set
                Me.sampleNumberField = value
            End Set
        End Property

        Public Property comment() As String
            Get
                Return Me.commentField
            End Get
            Set
                Me.commentField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class allocatedLoad

        Private phaseField As phaseCd

        Private phaseFieldSpecified As Boolean

        Private kwField As Single

        Private kwFieldSpecified As Boolean

        Private kvarField As Single

        Private kvarFieldSpecified As Boolean

        Private noOfCustomersField As Single

        Private noOfCustomersFieldSpecified As Boolean

        Public Property phase() As phaseCd
            Get
                Return Me.phaseField
            End Get
            Set
                Me.phaseField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property phaseSpecified() As Boolean
            Get
                Return Me.phaseFieldSpecified
            End Get
            Set
                Me.phaseFieldSpecified = value
            End Set
        End Property

        Public Property kw() As Single
            Get
                Return Me.kwField
            End Get
            Set
                Me.kwField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kwSpecified() As Boolean
            Get
                Return Me.kwFieldSpecified
            End Get
            Set
                Me.kwFieldSpecified = value
            End Set
        End Property

        Public Property kvar() As Single
            Get
                Return Me.kvarField
            End Get
            Set
                Me.kvarField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kvarSpecified() As Boolean
            Get
                Return Me.kvarFieldSpecified
            End Get
            Set
                Me.kvarFieldSpecified = value
            End Set
        End Property

        Public Property noOfCustomers() As Single
            Get
                Return Me.noOfCustomersField
            End Get
            Set
                Me.noOfCustomersField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property noOfCustomersSpecified() As Boolean
            Get
                Return Me.noOfCustomersFieldSpecified
            End Get
            Set
                Me.noOfCustomersFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class loadSection

        Private loadGroupField As String

        Private loadDescField As String

        Private loadZoneField As String

        Private loadDistrField As loadDistr

        Private loadDistrFieldSpecified As Boolean

        Private loadGrowthField As Single

        Private loadGrowthFieldSpecified As Boolean

        Private interruptibleTypeField As loadInterruptibleType

        Private interruptibleTypeFieldSpecified As Boolean

        Private allocatedField() As allocatedLoad

        Public Property loadGroup() As String
            Get
                Return Me.loadGroupField
            End Get
            Set
                Me.loadGroupField = value
            End Set
        End Property

        Public Property loadDesc() As String
            Get
                Return Me.loadDescField
            End Get
            Set
                Me.loadDescField = value
            End Set
        End Property

        Public Property loadZone() As String
            Get
                Return Me.loadZoneField
            End Get
            Set
                Me.loadZoneField = value
            End Set
        End Property

        Public Property loadDistr() As loadDistr
            Get
                Return Me.loadDistrField
            End Get
            Set
                Me.loadDistrField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property loadDistrSpecified() As Boolean
            Get
                Return Me.loadDistrFieldSpecified
            End Get
            Set
                Me.loadDistrFieldSpecified = value
            End Set
        End Property

        Public Property loadGrowth() As Single
            Get
                Return Me.loadGrowthField
            End Get
            Set
                Me.loadGrowthField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property loadGrowthSpecified() As Boolean
            Get
                Return Me.loadGrowthFieldSpecified
            End Get
            Set
                Me.loadGrowthFieldSpecified = value
            End Set
        End Property

        Public Property interruptibleType() As loadInterruptibleType
            Get
                Return Me.interruptibleTypeField
            End Get
            Set
                Me.interruptibleTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property interruptibleTypeSpecified() As Boolean
            Get
                Return Me.interruptibleTypeFieldSpecified
            End Get
            Set
                Me.interruptibleTypeFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property allocated() As allocatedLoad()
            Get
                Return Me.allocatedField
            End Get
            Set
                Me.allocatedField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class mspLoadGroup

        Private billRefField As Long

        Private billRefFieldSpecified As Boolean

        Private loadSectionField() As loadSection

        Public Property billRef() As Long
            Get
                Return Me.billRefField
            End Get
            Set
                Me.billRefField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property billRefSpecified() As Boolean
            Get
                Return Me.billRefFieldSpecified
            End Get
            Set
                Me.billRefFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("loadSection")>  _
        Public Property loadSection() As loadSection()
            Get
                Return Me.loadSectionField
            End Get
            Set
                Me.loadSectionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Class physicalObjectList

        Private extensionsField As extensions

        Private extensionsListField() As extensionsItem

        Private capacitorBankField() As capacitorBank

        Private loadManagementDeviceField() As loadManagementDevice

        Private measurementDeviceField() As measurementDevice

        Private meterField() As meter

        Private overcurrentDeviceBankField() As overcurrentDeviceBank

        Private outageDetectionDeviceField() As outageDetectionDevice

        Private poleField() As pole

        Private powerSystemDeviceField() As powerSystemDevice

        Private riserField() As riser

        Private streetLightField() As streetLight

        Private primaryCabinetField() As primaryCabinet

        Private switchDeviceBankField() As switchDeviceBank

        Private transformerBankField() As transformerBank

        Private ohPrimaryLineField() As ohPrimaryLine

        Private ohSecondaryLineField() As ohSecondaryLine

        Private ugPrimaryLineField() As ugPrimaryLine

        Private ugSecondaryLineField() As ugSecondaryLine

        Private regulatorBankField() As regulatorBank

        Private serviceLocationField() As serviceLocation

        Private secondaryJunctionBoxField() As secondaryJunctionBox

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

        <System.Xml.Serialization.XmlElementAttribute("capacitorBank")>  _
        Public Property capacitorBank() As capacitorBank()
            Get
                Return Me.capacitorBankField
            End Get
            Set
                Me.capacitorBankField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("loadManagementDevice")>  _
        Public Property loadManagementDevice() As loadManagementDevice()
            Get
                Return Me.loadManagementDeviceField
            End Get
            Set
                Me.loadManagementDeviceField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("measurementDevice")>  _
        Public Property measurementDevice() As measurementDevice()
            Get
                Return Me.measurementDeviceField
            End Get
            Set
                Me.measurementDeviceField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("meter")>  _
        Public Property meter() As meter()
            Get
                Return Me.meterField
            End Get
            Set
                Me.meterField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("overcurrentDeviceBank")>  _
        Public Property overcurrentDeviceBank() As overcurrentDeviceBank()
            Get
                Return Me.overcurrentDeviceBankField
            End Get
            Set
                Me.overcurrentDeviceBankField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("outageDetectionDevice")>  _
        Public Property outageDetectionDevice() As outageDetectionDevice()
            Get
                Return Me.outageDetectionDeviceField
            End Get
            Set
                Me.outageDetectionDeviceField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("pole")>  _
        Public Property pole() As pole()
            Get
                Return Me.poleField
            End Get
            Set
                Me.poleField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("powerSystemDevice")>  _
        Public Property powerSystemDevice() As powerSystemDevice()
            Get
                Return Me.powerSystemDeviceField
            End Get
            Set
                Me.powerSystemDeviceField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("riser")>  _
        Public Property riser() As riser()
            Get
                Return Me.riserField
            End Get
            Set
                Me.riserField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("streetLight")>  _
        Public Property streetLight() As streetLight()
            Get
                Return Me.streetLightField
            End Get
            Set
                Me.streetLightField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("primaryCabinet")>  _
        Public Property primaryCabinet() As primaryCabinet()
            Get
                Return Me.primaryCabinetField
            End Get
            Set
                Me.primaryCabinetField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("switchDeviceBank")>  _
        Public Property switchDeviceBank() As switchDeviceBank()
            Get
                Return Me.switchDeviceBankField
            End Get
            Set
                Me.switchDeviceBankField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("transformerBank")>  _
        Public Property transformerBank() As transformerBank()
            Get
                Return Me.transformerBankField
            End Get
            Set
                Me.transformerBankField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("ohPrimaryLine")>  _
        Public Property ohPrimaryLine() As ohPrimaryLine()
            Get
                Return Me.ohPrimaryLineField
            End Get
            Set
                Me.ohPrimaryLineField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("ohSecondaryLine")>  _
        Public Property ohSecondaryLine() As ohSecondaryLine()
            Get
                Return Me.ohSecondaryLineField
            End Get
            Set
                Me.ohSecondaryLineField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("ugPrimaryLine")>  _
        Public Property ugPrimaryLine() As ugPrimaryLine()
            Get
                Return Me.ugPrimaryLineField
            End Get
            Set
                Me.ugPrimaryLineField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("ugSecondaryLine")>  _
        Public Property ugSecondaryLine() As ugSecondaryLine()
            Get
                Return Me.ugSecondaryLineField
            End Get
            Set
                Me.ugSecondaryLineField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("regulatorBank")>  _
        Public Property regulatorBank() As regulatorBank()
            Get
                Return Me.regulatorBankField
            End Get
            Set
                Me.regulatorBankField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("serviceLocation")>  _
        Public Property serviceLocation() As serviceLocation()
            Get
                Return Me.serviceLocationField
            End Get
            Set
                Me.serviceLocationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("secondaryJunctionBox")>  _
        Public Property secondaryJunctionBox() As secondaryJunctionBox()
            Get
                Return Me.secondaryJunctionBoxField
            End Get
            Set
                Me.secondaryJunctionBoxField = value
            End Set
        End Property
    End Class

End Namespace
