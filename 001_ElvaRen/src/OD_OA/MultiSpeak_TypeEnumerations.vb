Option Strict On
Option Explicit On

Namespace OD_OA

    ' Enumerations named by the MultiSpeak 3.0 types of this folder. Members are those the code
    ' names. The others carry a single member, Unknown: the property that uses them has a Specified
    ' flag (or is an array) and this client sets none of them, so no label of theirs goes on the wire.

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum accountability
        
        '''<remarks/>
        Unknown
    End Enum
    
    ''' <summary>
    ''' The verb of every mspObject. Change is its default and is never written as an attribute. Defined
    ''' here so that mspObject.verb does not bind to System.Action.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum action
        
        '''<remarks/>
        Change
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum actionCode
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum analogCondition
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum baseType
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum callBackStatus
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum callBackType
        
        '''<remarks/>
        Unknown
    End Enum
    
    ''' <summary>
    ''' Defined here so that customerCall.callType does not bind to Microsoft.VisualBasic.CallType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum callType
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum circuitElementElementType
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum config
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum connectionCode
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum constGrade
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum controlEventType
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum crewAction
        
        '''<remarks/>
        Unknown
    End Enum
    
    ''' <summary>
    ''' max is the default of cumDemand.cumDemandType and is never written as an attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum cumDemandType
        
        '''<remarks/>
        max
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum deviceStatus
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum durationDescription
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum elementsVoltage
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum eventCode
        
        '''<remarks/>
        Unknown
    End Enum
    
    ''' <summary>
    ''' max is the default of flowDemand.flowDemandType and is never written as an attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum flowDemandType
        
        '''<remarks/>
        max
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum frequency
        
        '''<remarks/>
        Unknown
    End Enum
    
    ''' <summary>
    ''' Element names of mspConnectivityPoint.Items; each choice listed there must be a member here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType
        
        '''<remarks/>
        fromNodeID
        
        '''<remarks/>
        parentSectionID
        
        '''<remarks/>
        sectionID
        
        '''<remarks/>
        toNodeID
    End Enum
    
    ''' <summary>
    ''' Element names of mspConnectivityLine.Items; each choice listed there must be a member here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType1
        
        '''<remarks/>
        fromNodeID
        
        '''<remarks/>
        parentSectionID
        
        '''<remarks/>
        sectionID
        
        '''<remarks/>
        toNodeID
    End Enum
    
    ''' <summary>
    ''' Element names of status.Items; each choice listed there must be a member here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType2
        
        '''<remarks/>
        DSTinEffect
        
        '''<remarks/>
        clockBackward
        
        '''<remarks/>
        clockForward
        
        '''<remarks/>
        configChanged
        
        '''<remarks/>
        invalid
        
        '''<remarks/>
        longInterval
        
        '''<remarks/>
        manuallyEntered
        
        '''<remarks/>
        manuallyModified
        
        '''<remarks/>
        overflow
        
        '''<remarks/>
        partialInterval
        
        '''<remarks/>
        recorderStopped
        
        '''<remarks/>
        testData
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum ldCon
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum lengthUnit
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum loadActionCode
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum loadDistr
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum loadDistrict
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum loadInterruptibleType
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum materialUnits
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum measurementDeviceStatus
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum measurementDeviceType
        
        '''<remarks/>
        Unknown
    End Enum
    
    ''' <summary>
    ''' feet is the header's default (MultiSpeakMsgHeader.CSUnits), so it is never written; a reply that
    ''' carries any other CSUnits label fails to read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum MessageHeaderCSUnits
        
        '''<remarks/>
        feet
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum mounting
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum mspPhase
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum numberOfElement
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum ohSecondaryLineSecondaryType
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum outageDetectDeviceStatus
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum outageDetectDeviceType
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum outageEventType
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum outageStatus
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum phaseAssociation
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum phaseCd
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum pmEventCode
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum poleClass
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum poleType
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum poleUse
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum poleUseCode
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum position
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum powerLimitationUnits
        
        '''<remarks/>
        Unknown
    End Enum
    
    ''' <summary>
    ''' Normal is the default of outageDetectionEvent.priority and travels as absence.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum priorityType
        
        '''<remarks/>
        Normal
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum qualityDescription
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum quantityType
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum readingStatus
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum reasonCode
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum resultsType
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum scadaPointType
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum spanTyp
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum staStatus
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum statusIdentifier
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum supplyVoltage
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum swStatus
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum swType
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum treatment
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum ugSecondaryLineUGSecType
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum unitActn
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum unitPrefix
        
        '''<remarks/>
        Unknown
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>  _
    Public Enum unType
        
        '''<remarks/>
        Unknown
    End Enum
End Namespace
