' Holds the result fields shared by the two subclasses listed in XmlInclude, in the shape
' XmlSerializer reads and writes. Because the class is MustInherit, reading a base-typed member
' relies on the xsi:type marker, which the XmlInclude list allows, to pick loadFlowResult or
' shortCircuitAnalysisResult. Each value-typed field is paired with a Boolean flag exposed through
' an XmlIgnore property named after it plus "Specified". By that convention the serializer writes
' the element only when the flag is True, and sets the flag True when the element is read. Every
' property is a plain pass-through, so callers must set each flag alongside its value.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OD_OA
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     Serializable(),  _
     DebuggerStepThrough(),  _
     DesignerCategoryAttribute("code"),  _
     XmlType(Namespace:="http://www.multispeak.org/Version_3.0"),  _
     XmlInclude(GetType(ElvaRen.OD_OA.loadFlowResult)),  _
     XmlInclude(GetType(ElvaRen.OD_OA.shortCircuitAnalysisResult))>  _
    Public MustInherit Class mspResultsBase
        Inherits mspObject

        ''' <summary>
        ''' Holds the enum's default until assigned; on its own it cannot show whether the value was
        ''' ever set, which is why resultsTypeFieldSpecified exists.
        ''' </summary>
        Private resultsTypeField As resultsType

        ''' <summary>
        ''' Backing store for resultsTypeSpecified. The serializer pairs flags with values by the
        ''' property name, so renaming either property breaks the pairing even though this field
        ''' name does not matter.
        ''' </summary>
        Private resultsTypeFieldSpecified As Boolean

        ''' <summary>
        ''' Strings carry no companion flag because Nothing already marks absence: a Nothing string
        ''' writes no element, and a missing element leaves it Nothing after reading.
        ''' </summary>
        Private sourceField As String

        Private feederField As String

        ''' <summary>
        ''' No Specified flag exists for eaLoc or parentID in this class, so their presence in
        ''' output is not governed by any flag here.
        ''' </summary>
        Private eaLocField As eaLoc

        Private parentIDField As objectRef

        ''' <summary>
        ''' phaseCode and loadCon follow the same enum-plus-flag rule as resultsType.
        ''' </summary>
        Private phaseCodeField As phaseCd

        Private phaseCodeFieldSpecified As Boolean

        Private loadConField As ldCon

        Private loadConFieldSpecified As Boolean

        Private equipRefField As String

        ''' <summary>
        ''' Worked example: setting milesFromSrc to 2.5 without setting milesFromSrcSpecified to
        ''' True writes no milesFromSrc element. Reading a document that lacks the element leaves
        ''' the value 0 and the flag False, so 0 read from XML with the flag True differs from a
        ''' missing element.
        ''' </summary>
        Private milesFromSrcField As Single

        Private milesFromSrcFieldSpecified As Boolean

        Private sectionLengthField As Single

        Private sectionLengthFieldSpecified As Boolean

        ''' <summary>
        ''' baseKvA, baseKvB, baseKvC and baseKvBal are four independent value/flag pairs; nothing
        ''' in this class compares them or requires all four to be present together.
        ''' </summary>
        Private baseKvAField As Single

        Private baseKvAFieldSpecified As Boolean

        Private baseKvBField As Single

        Private baseKvBFieldSpecified As Boolean

        Private baseKvCField As Single

        Private baseKvCFieldSpecified As Boolean

        Private baseKvBalField As Single

        Private baseKvBalFieldSpecified As Boolean

        ''' <summary>
        ''' Last of the shared pairs; subclasses add their own fields after these.
        ''' </summary>
        Private basePowerField As Single

        Private basePowerFieldSpecified As Boolean

        '''<remarks/>
        Public Property resultsType() As resultsType
            Get
                Return Me.resultsTypeField
            End Get
            Set(value As resultsType)
                ' Stores the value only; resultsTypeFieldSpecified is left unchanged, so the value
                ' stays out of the output until the flag is set.
                Me.resultsTypeField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property resultsTypeSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself from becoming an element, while the serializer
                ' still reads and writes it through this property.
                Return Me.resultsTypeFieldSpecified
            End Get
            Set(value As Boolean)
                Me.resultsTypeFieldSpecified = value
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
        Public Property feeder() As String
            Get
                Return Me.feederField
            End Get
            Set(value As String)
                Me.feederField = value
            End Set
        End Property

        '''<remarks/>
        Public Property eaLoc() As eaLoc
            Get
                Return Me.eaLocField
            End Get
            Set(value As eaLoc)
                Me.eaLocField = value
            End Set
        End Property

        '''<remarks/>
        Public Property parentID() As objectRef
            Get
                Return Me.parentIDField
            End Get
            Set(value As objectRef)
                Me.parentIDField = value
            End Set
        End Property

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
        <XmlIgnore()>
        Public Property phaseCodeSpecified() As Boolean
            Get
                Return Me.phaseCodeFieldSpecified
            End Get
            Set(value As Boolean)
                Me.phaseCodeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property loadCon() As ldCon
            Get
                Return Me.loadConField
            End Get
            Set(value As ldCon)
                Me.loadConField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property loadConSpecified() As Boolean
            Get
                Return Me.loadConFieldSpecified
            End Get
            Set(value As Boolean)
                Me.loadConFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property equipRef() As String
            Get
                Return Me.equipRefField
            End Get
            Set(value As String)
                Me.equipRefField = value
            End Set
        End Property

        '''<remarks/>
        Public Property milesFromSrc() As Single
            Get
                Return Me.milesFromSrcField
            End Get
            Set(value As Single)
                ' Any Single is stored unchanged, including negative numbers and NaN, because
                ' nothing here checks the range.
                Me.milesFromSrcField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property milesFromSrcSpecified() As Boolean
            Get
                Return Me.milesFromSrcFieldSpecified
            End Get
            Set(value As Boolean)
                ' The serializer sets this to True when it reads a milesFromSrc element, so after
                ' reading it reports whether the element was present.
                Me.milesFromSrcFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property sectionLength() As Single
            Get
                Return Me.sectionLengthField
            End Get
            Set(value As Single)
                Me.sectionLengthField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property sectionLengthSpecified() As Boolean
            Get
                Return Me.sectionLengthFieldSpecified
            End Get
            Set(value As Boolean)
                Me.sectionLengthFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property baseKvA() As Single
            Get
                Return Me.baseKvAField
            End Get
            Set(value As Single)
                ' Assigning a base kV value leaves its flag alone, just as the other setters do.
                Me.baseKvAField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property baseKvASpecified() As Boolean
            Get
                Return Me.baseKvAFieldSpecified
            End Get
            Set(value As Boolean)
                Me.baseKvAFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property baseKvB() As Single
            Get
                Return Me.baseKvBField
            End Get
            Set(value As Single)
                Me.baseKvBField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property baseKvBSpecified() As Boolean
            Get
                Return Me.baseKvBFieldSpecified
            End Get
            Set(value As Boolean)
                Me.baseKvBFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property baseKvC() As Single
            Get
                Return Me.baseKvCField
            End Get
            Set(value As Single)
                Me.baseKvCField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property baseKvCSpecified() As Boolean
            Get
                Return Me.baseKvCFieldSpecified
            End Get
            Set(value As Boolean)
                Me.baseKvCFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property baseKvBal() As Single
            Get
                Return Me.baseKvBalField
            End Get
            Set(value As Single)
                ' baseKvBal is stored independently of the three per-letter values and is not
                ' derived from them.
                Me.baseKvBalField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property baseKvBalSpecified() As Boolean
            Get
                Return Me.baseKvBalFieldSpecified
            End Get
            Set(value As Boolean)
                Me.baseKvBalFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property basePower() As Single
            Get
                Return Me.basePowerField
            End Get
            Set(value As Single)
                Me.basePowerField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property basePowerSpecified() As Boolean
            Get
                Return Me.basePowerFieldSpecified
            End Get
            Set(value As Boolean)
                ' Setting this to False after a value was assigned drops the element from the next
                ' serialization but keeps the number in memory.
                Me.basePowerFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
