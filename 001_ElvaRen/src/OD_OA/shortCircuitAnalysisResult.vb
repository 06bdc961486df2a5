' Extends mspResultsBase with six Long values and six Single values, each paired with its own
' Boolean flag, and adds no behaviour of its own. The base class lists this type in its XmlInclude
' set. An instance held in a base-typed member is therefore written with an xsi:type marker naming
' this type and read back as this type. Its XmlType namespace matches the base's, so inherited and
' added elements share one namespace. As in the base, the serializer writes each added value only
' when its flag is True, and the XmlIgnore flags never appear as elements.
Imports System.ComponentModel
Imports System.Xml.Serialization


Namespace OD_OA
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class shortCircuitAnalysisResult
        Inherits ElvaRen.OD_OA.mspResultsBase
        
        ''' <summary>
        ''' faultZ is a Long, so its XML text must parse as a whole number; a value such as "1.5"
        ''' makes deserialization fail rather than round.
        ''' </summary>
        Private faultZField As Long
        
        ''' <summary>
        ''' False on a new instance, so faultZ is omitted from output until a caller sets
        ''' faultZSpecified to True.
        ''' </summary>
        Private faultZFieldSpecified As Boolean
        
        ''' <summary>
        ''' minLg through maxLllg are five more independent Long/flag pairs; nothing here compares
        ''' them, so a minLg above maxLg is stored and written as given.
        ''' </summary>
        Private minLgField As Long
        
        Private minLgFieldSpecified As Boolean
        
        Private maxLgField As Long
        
        Private maxLgFieldSpecified As Boolean
        
        Private maxLlField As Long
        
        Private maxLlFieldSpecified As Boolean
        
        Private maxLlgField As Long
        
        Private maxLlgFieldSpecified As Boolean
        
        Private maxLllgField As Long
        
        Private maxLllgFieldSpecified As Boolean
        
        ''' <summary>
        ''' The six Single fields come in R/X pairs by prefix, but each half has its own flag.
        ''' Example: posSeqR 0.3 with its flag True and posSeqX 0.9 with its flag False writes only
        ''' posSeqR.
        ''' </summary>
        Private posSeqRField As Single
        
        Private posSeqRFieldSpecified As Boolean
        
        Private posSeqXField As Single
        
        Private posSeqXFieldSpecified As Boolean
        
        Private negSeqRField As Single
        
        Private negSeqRFieldSpecified As Boolean
        
        Private negSeqXField As Single
        
        Private negSeqXFieldSpecified As Boolean
        
        ''' <summary>
        ''' The zero-sequence pair follows the same independent-flag rule as the positive and
        ''' negative pairs above.
        ''' </summary>
        Private zeroSeqRField As Single
        
        Private zeroSeqRFieldSpecified As Boolean
        
        Private zeroSeqXField As Single
        
        Private zeroSeqXFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property faultZ() As Long
            Get
                Return Me.faultZField
            End Get
            Set
                ' Set without a parameter list uses the implicit value parameter of the property's
                ' type; it stores the number and leaves faultZFieldSpecified untouched.
                Me.faultZField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property faultZSpecified() As Boolean
            Get
                ' The serializer consults this before writing faultZ and sets it to True when a
                ' faultZ element is read.
                Return Me.faultZFieldSpecified
            End Get
            Set
                Me.faultZFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property minLg() As Long
            Get
                Return Me.minLgField
            End Get
            Set
                ' Stores any Long unchanged; no lower or upper bound is checked.
                Me.minLgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property minLgSpecified() As Boolean
            Get
                Return Me.minLgFieldSpecified
            End Get
            Set
                Me.minLgFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property maxLg() As Long
            Get
                Return Me.maxLgField
            End Get
            Set
                Me.maxLgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property maxLgSpecified() As Boolean
            Get
                Return Me.maxLgFieldSpecified
            End Get
            Set
                Me.maxLgFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property maxLl() As Long
            Get
                Return Me.maxLlField
            End Get
            Set
                Me.maxLlField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property maxLlSpecified() As Boolean
            Get
                Return Me.maxLlFieldSpecified
            End Get
            Set
                Me.maxLlFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property maxLlg() As Long
            Get
                Return Me.maxLlgField
            End Get
            Set
                Me.maxLlgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property maxLlgSpecified() As Boolean
            Get
                Return Me.maxLlgFieldSpecified
            End Get
            Set
                Me.maxLlgFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property maxLllg() As Long
            Get
                Return Me.maxLllgField
            End Get
            Set
                ' maxLllg follows the same pass-through rule, so its flag must be set separately
                ' for the value to be written.
                Me.maxLllgField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property maxLllgSpecified() As Boolean
            Get
                Return Me.maxLllgFieldSpecified
            End Get
            Set
                Me.maxLllgFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property posSeqR() As Single
            Get
                Return Me.posSeqRField
            End Get
            Set
                ' Accepts any Single, including negative numbers and NaN, without checks.
                Me.posSeqRField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property posSeqRSpecified() As Boolean
            Get
                Return Me.posSeqRFieldSpecified
            End Get
            Set
                Me.posSeqRFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property posSeqX() As Single
            Get
                Return Me.posSeqXField
            End Get
            Set
                Me.posSeqXField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property posSeqXSpecified() As Boolean
            Get
                Return Me.posSeqXFieldSpecified
            End Get
            Set
                ' After reading a document, a False flag here means the posSeqX element was
                ' absent, and posSeqX then holds 0.
                Me.posSeqXFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property negSeqR() As Single
            Get
                Return Me.negSeqRField
            End Get
            Set
                Me.negSeqRField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property negSeqRSpecified() As Boolean
            Get
                Return Me.negSeqRFieldSpecified
            End Get
            Set
                Me.negSeqRFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property negSeqX() As Single
            Get
                Return Me.negSeqXField
            End Get
            Set
                Me.negSeqXField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property negSeqXSpecified() As Boolean
            Get
                Return Me.negSeqXFieldSpecified
            End Get
            Set
                Me.negSeqXFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property zeroSeqR() As Single
            Get
                Return Me.zeroSeqRField
            End Get
            Set
                ' Assigning zeroSeqR alone does not write it; zeroSeqRSpecified must also be True.
                Me.zeroSeqRField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property zeroSeqRSpecified() As Boolean
            Get
                Return Me.zeroSeqRFieldSpecified
            End Get
            Set
                Me.zeroSeqRFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property zeroSeqX() As Single
            Get
                Return Me.zeroSeqXField
            End Get
            Set
                Me.zeroSeqXField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property zeroSeqXSpecified() As Boolean
            Get
                Return Me.zeroSeqXFieldSpecified
            End Get
            Set
                ' Clearing this flag removes zeroSeqX from the next serialization while the stored
                ' number stays in the field.
                Me.zeroSeqXFieldSpecified = value
            End Set
        End Property
        
    End Class
End Namespace
