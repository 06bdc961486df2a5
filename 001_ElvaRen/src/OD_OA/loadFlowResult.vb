Imports System.ComponentModel
Imports System.Xml.Serialization


Namespace OD_OA
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class loadFlowResult
        Inherits ElvaRen.OD_OA.mspResultsBase
        
        ''' <summary>
        ''' Load-flow values for one result. Each one is optional and follows the base-class
        ''' pattern: a value field plus an XmlIgnore ...Specified flag that alone decides whether
        ''' the element is written. These elements follow all mspResultsBase members, in the
        ''' declaration order here, so inserting or reordering properties changes the element
        ''' sequence in the output. Most quantities come as four members suffixed A, B, C and Bal.
        ''' Each has its own flag, and none is computed from the others; this class never combines
        ''' A, B and C into Bal.
        ''' </summary>
        Private priKvAField As Single
        
        ''' <summary>
        ''' Every flag is False on a new instance, so a fresh object serializes with none of these
        ''' elements until flags are set.
        ''' </summary>
        Private priKvAFieldSpecified As Boolean
        
        ''' <summary>
        ''' priKvB is written as its own element right after priKvA, and only when priKvBSpecified
        ''' is True. A True flag on priKvA says nothing about the B, C or Bal members, and each of
        ''' them must be flagged separately.
        ''' </summary>
        Private priKvBField As Single
        
        ''' <summary>
        ''' For example, setting priKvB to 7.2 while this flag stays False produces no priKvB
        ''' element. Reading that output back gives priKvB as 0 with its flag False, the same as if
        ''' the value had never been assigned.
        ''' </summary>
        Private priKvBFieldSpecified As Boolean
        
        ''' <summary>
        ''' When flagged, priKvC is written between priKvB and priKvBal. This keeps the A, B, C, Bal
        ''' sequence that every four-member group here follows.
        ''' </summary>
        Private priKvCField As Single
        
        Private priKvCFieldSpecified As Boolean
        
        ''' <summary>
        ''' priKvBal holds whatever the caller assigns and is not refreshed when priKvA, priKvB or
        ''' priKvC change. A caller that updates a phase value and wants the balance to agree has to
        ''' assign priKvBal as well.
        ''' </summary>
        Private priKvBalField As Single
        
        ''' <summary>
        ''' The Bal flag is independent of the A, B and C flags. An instance can write a balanced
        ''' value with no per-phase values, or per-phase values with no balanced one.
        ''' </summary>
        Private priKvBalFieldSpecified As Boolean
        
        ''' <summary>
        ''' sectionDrop and cumulativeDrop are stored independently. Nothing here derives one from
        ''' the other or checks them against each other.
        ''' </summary>
        Private sectionDropAField As Single
        
        ''' <summary>
        ''' Setting sectionDropA to 0 and this flag to True writes an explicit zero element. In the
        ''' output that differs from leaving the flag False, which omits the element entirely.
        ''' </summary>
        Private sectionDropAFieldSpecified As Boolean
        
        Private sectionDropBField As Single
        
        Private sectionDropBFieldSpecified As Boolean
        
        Private sectionDropCField As Single
        
        Private sectionDropCFieldSpecified As Boolean
        
        Private sectionDropBalField As Single
        
        Private sectionDropBalFieldSpecified As Boolean
        
        ''' <summary>
        ''' cumulativeDropA is stored as given. If it is smaller than sectionDropA for the same
        ''' phase, nothing here notices or adjusts either value.
        ''' </summary>
        Private cumulativeDropAField As Single
        
        Private cumulativeDropAFieldSpecified As Boolean
        
        Private cumulativeDropBField As Single
        
        Private cumulativeDropBFieldSpecified As Boolean
        
        Private cumulativeDropCField As Single
        
        Private cumulativeDropCFieldSpecified As Boolean
        
        ''' <summary>
        ''' cumulativeDropBal is independent of both the cumulative phase values and sectionDropBal.
        ''' No member here is recalculated when another one changes.
        ''' </summary>
        Private cumulativeDropBalField As Single
        
        Private cumulativeDropBalFieldSpecified As Boolean
        
        ''' <summary>
        ''' Single keeps about 7 significant digits. Near 1,000,000 adjacent values are 0.0625
        ''' apart, so 1000000.03 is held as 1000000.0.
        ''' </summary>
        Private thruCurrentAField As Single
        
        ''' <summary>
        ''' Clearing this flag does not clear the value field. Turning the flag False hides
        ''' thruCurrentA from output without erasing it, and setting the flag True again writes the
        ''' old value.
        ''' </summary>
        Private thruCurrentAFieldSpecified As Boolean
        
        Private thruCurrentBField As Single
        
        Private thruCurrentBFieldSpecified As Boolean
        
        Private thruCurrentCField As Single
        
        Private thruCurrentCFieldSpecified As Boolean
        
        ''' <summary>
        ''' thruCurrentBal has the same precision limits as the phase members. For example,
        ''' 1234567.8 assigned here is kept as the nearest Single, 1234567.75, because adjacent
        ''' Singles near that size are 0.125 apart.
        ''' </summary>
        Private thruCurrentBalField As Single
        
        Private thruCurrentBalFieldSpecified As Boolean
        
        ''' <summary>
        ''' pctCap values are stored as given, with no clamping. Values below 0 or above 100 are
        ''' written unchanged.
        ''' </summary>
        Private pctCapAField As Single
        
        ''' <summary>
        ''' A value such as 125 or -5 set here is written exactly as stored. Reading it back returns
        ''' the same value with a True flag, so any range check has to happen in the caller.
        ''' </summary>
        Private pctCapAFieldSpecified As Boolean
        
        Private pctCapBField As Single
        
        Private pctCapBFieldSpecified As Boolean
        
        Private pctCapCField As Single
        
        Private pctCapCFieldSpecified As Boolean
        
        ''' <summary>
        ''' pctCapBal is an independent member. It is not the mean or maximum of pctCapA to pctCapC
        ''' unless the caller assigns it that way.
        ''' </summary>
        Private pctCapBalField As Single
        
        Private pctCapBalFieldSpecified As Boolean
        
        ''' <summary>
        ''' thruKw and thruKvar are separate members with separate flags. Setting thruKwA without
        ''' thruKvarA writes one and omits the other.
        ''' </summary>
        Private thruKwAField As Single
        
        ''' <summary>
        ''' Any Single is accepted, including negative values. The sign is stored and written
        ''' unchanged, so a negative thruKwA passes through serialization as a negative number.
        ''' </summary>
        Private thruKwAFieldSpecified As Boolean
        
        Private thruKwBField As Single
        
        Private thruKwBFieldSpecified As Boolean
        
        Private thruKwCField As Single
        
        Private thruKwCFieldSpecified As Boolean
        
        Private thruKwBalField As Single
        
        Private thruKwBalFieldSpecified As Boolean
        
        ''' <summary>
        ''' thruKvarA has its own flag even when thruKwA is flagged. Writing both values for a phase
        ''' needs both thruKwASpecified and thruKvarASpecified set to True.
        ''' </summary>
        Private thruKvarAField As Single
        
        Private thruKvarAFieldSpecified As Boolean
        
        Private thruKvarBField As Single
        
        Private thruKvarBFieldSpecified As Boolean
        
        ''' <summary>
        ''' thruKvarC may be set without thruKwC. If only thruKvarCSpecified is True, the output for
        ''' phase C carries a thruKvarC element and no thruKwC element.
        ''' </summary>
        Private thruKvarCField As Single
        
        Private thruKvarCFieldSpecified As Boolean
        
        Private thruKvarBalField As Single
        
        Private thruKvarBalFieldSpecified As Boolean
        
        ''' <summary>
        ''' pctPf values are stored unclamped, like pctCap. Nothing here computes them from thruKw
        ''' and thruKvar.
        ''' </summary>
        Private pctPfAField As Single
        
        ''' <summary>
        ''' Nothing here checks that pctPfA lies in any range or agrees with thruKwA and thruKvarA.
        ''' Whatever is assigned is written as is once its flag is True.
        ''' </summary>
        Private pctPfAFieldSpecified As Boolean
        
        Private pctPfBField As Single
        
        Private pctPfBFieldSpecified As Boolean
        
        Private pctPfCField As Single
        
        Private pctPfCFieldSpecified As Boolean
        
        ''' <summary>
        ''' pctPfBal has no link to pctPfA, pctPfB or pctPfC. Each one is assigned and flagged on
        ''' its own.
        ''' </summary>
        Private pctPfBalField As Single
        
        Private pctPfBalFieldSpecified As Boolean
        
        ''' <summary>
        ''' pctLoss is the only quantity with a single member and no A, B, C or Bal split.
        ''' </summary>
        Private pctLossField As Single
        
        ''' <summary>
        ''' Code that walks the quantities by phase suffix has to treat pctLoss as a special case.
        ''' There is no pctLossA, pctLossB, pctLossC or pctLossBal for it to find.
        ''' </summary>
        Private pctLossFieldSpecified As Boolean
        
        ''' <summary>
        ''' The sectKw members are Long, unlike the Single secKvar members, so they hold whole
        ''' numbers only. A Single has to be converted before assignment, and CLng rounds half to
        ''' even: CLng(12.5) is 12 and CLng(13.5) is 14.
        ''' </summary>
        Private sectKwAField As Long
        
        ''' <summary>
        ''' A Long holds any integer from -9223372036854775808 to 9223372036854775807. A Single
        ''' beyond that range makes CLng throw an OverflowException, so a very large kW value fails
        ''' at conversion, before it reaches this field.
        ''' </summary>
        Private sectKwAFieldSpecified As Boolean
        
        Private sectKwBField As Long
        
        Private sectKwBFieldSpecified As Boolean
        
        Private sectKwCField As Long
        
        Private sectKwCFieldSpecified As Boolean
        
        ''' <summary>
        ''' sectKwBal is a whole number like the phase members. If the caller derives it from the
        ''' phases, the result has to be rounded or truncated before assignment.
        ''' </summary>
        Private sectKwBalField As Long
        
        Private sectKwBalFieldSpecified As Boolean
        
        ''' <summary>
        ''' secKvar members are Single. Their element names and types differ from the sectKw set, so
        ''' the two groups cannot share conversion code unchanged.
        ''' </summary>
        Private secKvarAField As Single
        
        ''' <summary>
        ''' Unlike sectKwA, secKvarA keeps fractional values. For example, 12.5 assigned here stays
        ''' 12.5, while the same number put through CLng for sectKwA becomes 12.
        ''' </summary>
        Private secKvarAFieldSpecified As Boolean
        
        Private secKvarBField As Single
        
        Private secKvarBFieldSpecified As Boolean
        
        Private secKvarCField As Single
        
        Private secKvarCFieldSpecified As Boolean
        
        ''' <summary>
        ''' secKvarBal is stored and flagged independently of secKvarA, secKvarB and secKvarC.
        ''' </summary>
        Private secKvarBalField As Single
        
        Private secKvarBalFieldSpecified As Boolean
        
        ''' <summary>
        ''' consOn and consThru counts are Long and set independently. No member is checked against
        ''' or computed from another.
        ''' </summary>
        Private consOnAField As Long
        
        ''' <summary>
        ''' consOnA is a Long, so counts carry no fractional part. Any whole number in the Long
        ''' range is kept exactly, whereas the Single members lose digits at large values.
        ''' </summary>
        Private consOnAFieldSpecified As Boolean
        
        Private consOnBField As Long
        
        Private consOnBFieldSpecified As Boolean
        
        Private consOnCField As Long
        
        Private consOnCFieldSpecified As Boolean
        
        Private consOnBalField As Long
        
        Private consOnBalFieldSpecified As Boolean
        
        ''' <summary>
        ''' consThruA is not compared with consOnA. A consThruA smaller than consOnA is accepted and
        ''' written without complaint.
        ''' </summary>
        Private consThruAField As Long
        
        Private consThruAFieldSpecified As Boolean
        
        Private consThruBField As Long
        
        Private consThruBFieldSpecified As Boolean
        
        ''' <summary>
        ''' consThruC is a Long count set on its own. Setting it leaves consOnC and every flag
        ''' untouched.
        ''' </summary>
        Private consThruCField As Long
        
        Private consThruCFieldSpecified As Boolean
        
        Private consThruBalField As Long
        
        ''' <summary>
        ''' Like every flag here, consThruBalSpecified defaults to False and is excluded from the
        ''' XML by XmlIgnore. Only the consThruBal element ever appears in output, never the flag
        ''' itself.
        ''' </summary>
        Private consThruBalFieldSpecified As Boolean
        
        ''' <summary>
        ''' baseKvCalc is separate from the base class's baseKvA to baseKvBal members. Setting one
        ''' does not set or flag the others.
        ''' </summary>
        Private baseKvCalcField As Single
        
        ''' <summary>
        ''' baseKvCalc is the last value member in the class. When written, it is the final element
        ''' of a loadFlowResult, after all base-class members and all members above it.
        ''' </summary>
        Private baseKvCalcFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property priKvA() As Single
            Get
                ' The getter returns the stored field even when priKvASpecified is False. Callers
                ' must check the flag first to tell an absent element from a stored 0.
                Return Me.priKvAField
            End Get
            Set
                ' Assigning priKvA does not set priKvASpecified. Both must be set for the value to
                ' be written, and this applies to every setter in the class.
                Me.priKvAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property priKvASpecified() As Boolean
            Get
                ' After deserialization this is True exactly when the priKvA element was present
                ' in the input.
                Return Me.priKvAFieldSpecified
            End Get
            Set
                ' Setting the flag True without ever assigning priKvA writes the default 0 as an
                ' explicit element. A reader cannot tell that 0 apart from a real zero value.
                Me.priKvAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property priKvB() As Single
            Get
                ' priKvB reads back 0 on a new instance. As with every value member here, that
                ' default does not mean the element was present.
                Return Me.priKvBField
            End Get
            Set
                Me.priKvBField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property priKvBSpecified() As Boolean
            Get
                Return Me.priKvBFieldSpecified
            End Get
            Set
                ' Clearing this flag is how priKvB is dropped from output. The stored value is
                ' kept and is written again if the flag is later set back to True.
                Me.priKvBFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property priKvC() As Single
            Get
                Return Me.priKvCField
            End Get
            Set
                Me.priKvCField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property priKvCSpecified() As Boolean
            Get
                Return Me.priKvCFieldSpecified
            End Get
            Set
                Me.priKvCFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property priKvBal() As Single
            Get
                Return Me.priKvBalField
            End Get
            Set
                ' Assigning priKvBal does not check it against the phase members or mark it
                ' specified. It simply overwrites the previous balanced value.
                Me.priKvBalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property priKvBalSpecified() As Boolean
            Get
                Return Me.priKvBalFieldSpecified
            End Get
            Set
                ' The deserializer sets this flag to True when it reads a priKvBal element. That
                ' is why the flag is a settable public property rather than something computed
                ' from the value.
                Me.priKvBalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sectionDropA() As Single
            Get
                Return Me.sectionDropAField
            End Get
            Set
                ' No validation happens on assignment. NaN and infinity are stored like any other
                ' Single and, once flagged, are written in the XML forms NaN, INF or -INF.
                Me.sectionDropAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property sectionDropASpecified() As Boolean
            Get
                Return Me.sectionDropAFieldSpecified
            End Get
            Set
                Me.sectionDropAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sectionDropB() As Single
            Get
                Return Me.sectionDropBField
            End Get
            Set
                Me.sectionDropBField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property sectionDropBSpecified() As Boolean
            Get
                Return Me.sectionDropBFieldSpecified
            End Get
            Set
                Me.sectionDropBFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sectionDropC() As Single
            Get
                Return Me.sectionDropCField
            End Get
            Set
                Me.sectionDropCField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property sectionDropCSpecified() As Boolean
            Get
                Return Me.sectionDropCFieldSpecified
            End Get
            Set
                Me.sectionDropCFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sectionDropBal() As Single
            Get
                Return Me.sectionDropBalField
            End Get
            Set
                Me.sectionDropBalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property sectionDropBalSpecified() As Boolean
            Get
                Return Me.sectionDropBalFieldSpecified
            End Get
            Set
                Me.sectionDropBalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cumulativeDropA() As Single
            Get
                ' cumulativeDropA is not accumulated from sectionDropA. The setter only replaces
                ' the stored value.
                Return Me.cumulativeDropAField
            End Get
            Set
                Me.cumulativeDropAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cumulativeDropASpecified() As Boolean
            Get
                Return Me.cumulativeDropAFieldSpecified
            End Get
            Set
                Me.cumulativeDropAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cumulativeDropB() As Single
            Get
                Return Me.cumulativeDropBField
            End Get
            Set
                Me.cumulativeDropBField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cumulativeDropBSpecified() As Boolean
            Get
                Return Me.cumulativeDropBFieldSpecified
            End Get
            Set
                Me.cumulativeDropBFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cumulativeDropC() As Single
            Get
                Return Me.cumulativeDropCField
            End Get
            Set
                Me.cumulativeDropCField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cumulativeDropCSpecified() As Boolean
            Get
                Return Me.cumulativeDropCFieldSpecified
            End Get
            Set
                Me.cumulativeDropCFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cumulativeDropBal() As Single
            Get
                Return Me.cumulativeDropBalField
            End Get
            Set
                Me.cumulativeDropBalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cumulativeDropBalSpecified() As Boolean
            Get
                Return Me.cumulativeDropBalFieldSpecified
            End Get
            Set
                Me.cumulativeDropBalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property thruCurrentA() As Single
            Get
                Return Me.thruCurrentAField
            End Get
            Set
                ' thruCurrentA keeps only what a Single can hold, so a Double converted for
                ' assignment is narrowed. For example, the Double 0.1 becomes the Single nearest
                ' to 0.1, which widens back to about 0.100000001.
                Me.thruCurrentAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property thruCurrentASpecified() As Boolean
            Get
                Return Me.thruCurrentAFieldSpecified
            End Get
            Set
                Me.thruCurrentAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property thruCurrentB() As Single
            Get
                Return Me.thruCurrentBField
            End Get
            Set
                Me.thruCurrentBField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property thruCurrentBSpecified() As Boolean
            Get
                Return Me.thruCurrentBFieldSpecified
            End Get
            Set
                Me.thruCurrentBFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property thruCurrentC() As Single
            Get
                Return Me.thruCurrentCField
            End Get
            Set
                Me.thruCurrentCField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property thruCurrentCSpecified() As Boolean
            Get
                Return Me.thruCurrentCFieldSpecified
            End Get
            Set
                Me.thruCurrentCFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property thruCurrentBal() As Single
            Get
                Return Me.thruCurrentBalField
            End Get
            Set
                ' thruCurrentBal is not derived here from thruCurrentA, thruCurrentB or
                ' thruCurrentC. Whatever the caller assigns is what gets written.
                Me.thruCurrentBalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property thruCurrentBalSpecified() As Boolean
            Get
                Return Me.thruCurrentBalFieldSpecified
            End Get
            Set
                Me.thruCurrentBalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property pctCapA() As Single
            Get
                Return Me.pctCapAField
            End Get
            Set
                ' pctCapA is stored without clamping or scaling. This class cannot tell a fraction
                ' such as 0.85 from a percentage such as 85; both are kept and written as given.
                Me.pctCapAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pctCapASpecified() As Boolean
            Get
                Return Me.pctCapAFieldSpecified
            End Get
            Set
                Me.pctCapAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property pctCapB() As Single
            Get
                Return Me.pctCapBField
            End Get
            Set
                Me.pctCapBField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pctCapBSpecified() As Boolean
            Get
                Return Me.pctCapBFieldSpecified
            End Get
            Set
                Me.pctCapBFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property pctCapC() As Single
            Get
                Return Me.pctCapCField
            End Get
            Set
                Me.pctCapCField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pctCapCSpecified() As Boolean
            Get
                Return Me.pctCapCFieldSpecified
            End Get
            Set
                Me.pctCapCFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property pctCapBal() As Single
            Get
                Return Me.pctCapBalField
            End Get
            Set
                Me.pctCapBalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pctCapBalSpecified() As Boolean
            Get
                Return Me.pctCapBalFieldSpecified
            End Get
            Set
                Me.pctCapBalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property thruKwA() As Single
            Get
                Return Me.thruKwAField
            End Get
            Set
                ' Each assignment replaces thruKwA outright. Nothing sums or averages it with
                ' earlier values.
                Me.thruKwAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property thruKwASpecified() As Boolean
            Get
                Return Me.thruKwAFieldSpecified
            End Get
            Set
                Me.thruKwAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property thruKwB() As Single
            Get
                Return Me.thruKwBField
            End Get
            Set
                Me.thruKwBField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property thruKwBSpecified() As Boolean
            Get
                Return Me.thruKwBFieldSpecified
            End Get
            Set
                Me.thruKwBFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property thruKwC() As Single
            Get
                Return Me.thruKwCField
            End Get
            Set
                Me.thruKwCField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property thruKwCSpecified() As Boolean
            Get
                Return Me.thruKwCFieldSpecified
            End Get
            Set
                Me.thruKwCFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property thruKwBal() As Single
            Get
                Return Me.thruKwBalField
            End Get
            Set
                Me.thruKwBalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property thruKwBalSpecified() As Boolean
            Get
                Return Me.thruKwBalFieldSpecified
            End Get
            Set
                Me.thruKwBalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property thruKvarA() As Single
            Get
                Return Me.thruKvarAField
            End Get
            Set
                ' Assigning thruKvarA leaves thruKvarASpecified unchanged. A value set after the
                ' flag was cleared stays out of the output until the flag is set again.
                Me.thruKvarAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property thruKvarASpecified() As Boolean
            Get
                Return Me.thruKvarAFieldSpecified
            End Get
            Set
                Me.thruKvarAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property thruKvarB() As Single
            Get
                Return Me.thruKvarBField
            End Get
            Set
                Me.thruKvarBField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property thruKvarBSpecified() As Boolean
            Get
                Return Me.thruKvarBFieldSpecified
            End Get
            Set
                Me.thruKvarBFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property thruKvarC() As Single
            Get
                Return Me.thruKvarCField
            End Get
            Set
                Me.thruKvarCField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property thruKvarCSpecified() As Boolean
            Get
                Return Me.thruKvarCFieldSpecified
            End Get
            Set
                Me.thruKvarCFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property thruKvarBal() As Single
            Get
                Return Me.thruKvarBalField
            End Get
            Set
                Me.thruKvarBalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property thruKvarBalSpecified() As Boolean
            Get
                Return Me.thruKvarBalFieldSpecified
            End Get
            Set
                Me.thruKvarBalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property pctPfA() As Single
            Get
                Return Me.pctPfAField
            End Get
            Set
                ' pctPfA is kept exactly as assigned. A caller that computes it from thruKwA and
                ' thruKvarA must do so before setting it, and must also set pctPfASpecified.
                Me.pctPfAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pctPfASpecified() As Boolean
            Get
                Return Me.pctPfAFieldSpecified
            End Get
            Set
                Me.pctPfAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property pctPfB() As Single
            Get
                Return Me.pctPfBField
            End Get
            Set
                Me.pctPfBField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pctPfBSpecified() As Boolean
            Get
                Return Me.pctPfBFieldSpecified
            End Get
            Set
                Me.pctPfBFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property pctPfC() As Single
            Get
                Return Me.pctPfCField
            End Get
            Set
                Me.pctPfCField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pctPfCSpecified() As Boolean
            Get
                Return Me.pctPfCFieldSpecified
            End Get
            Set
                Me.pctPfCFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property pctPfBal() As Single
            Get
                Return Me.pctPfBalField
            End Get
            Set
                Me.pctPfBalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pctPfBalSpecified() As Boolean
            Get
                Return Me.pctPfBalFieldSpecified
            End Get
            Set
                Me.pctPfBalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property pctLoss() As Single
            Get
                Return Me.pctLossField
            End Get
            Set
                ' pctLoss is stored without range checks. A negative or above-100 value is written
                ' unchanged once pctLossSpecified is True.
                Me.pctLossField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pctLossSpecified() As Boolean
            Get
                Return Me.pctLossFieldSpecified
            End Get
            Set
                ' Deserialization sets this flag True only when a pctLoss element is read. If the
                ' element is missing, a new instance keeps the flag at its default of False.
                Me.pctLossFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sectKwA() As Long
            Get
                Return Me.sectKwAField
            End Get
            Set
                ' Only whole kW values reach the XML, written as an integer with no fractional
                ' part.
                Me.sectKwAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property sectKwASpecified() As Boolean
            Get
                Return Me.sectKwAFieldSpecified
            End Get
            Set
                Me.sectKwAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sectKwB() As Long
            Get
                Return Me.sectKwBField
            End Get
            Set
                ' sectKwB is written as an integer element. If input XML gives this element a
                ' decimal value such as 12.5, deserialization throws instead of rounding, because
                ' the text cannot be parsed as a Long.
                Me.sectKwBField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property sectKwBSpecified() As Boolean
            Get
                Return Me.sectKwBFieldSpecified
            End Get
            Set
                Me.sectKwBFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sectKwC() As Long
            Get
                Return Me.sectKwCField
            End Get
            Set
                Me.sectKwCField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property sectKwCSpecified() As Boolean
            Get
                Return Me.sectKwCFieldSpecified
            End Get
            Set
                Me.sectKwCFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sectKwBal() As Long
            Get
                Return Me.sectKwBalField
            End Get
            Set
                ' Assigning sectKwBal replaces it outright. It has no link to the per-phase sectKw
                ' values.
                Me.sectKwBalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property sectKwBalSpecified() As Boolean
            Get
                Return Me.sectKwBalFieldSpecified
            End Get
            Set
                Me.sectKwBalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property secKvarA() As Single
            Get
                Return Me.secKvarAField
            End Get
            Set
                ' secKvarA accepts fractions and negative values and stores them unchanged.
                Me.secKvarAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property secKvarASpecified() As Boolean
            Get
                Return Me.secKvarAFieldSpecified
            End Get
            Set
                Me.secKvarAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property secKvarB() As Single
            Get
                Return Me.secKvarBField
            End Get
            Set
                Me.secKvarBField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property secKvarBSpecified() As Boolean
            Get
                Return Me.secKvarBFieldSpecified
            End Get
            Set
                Me.secKvarBFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property secKvarC() As Single
            Get
                Return Me.secKvarCField
            End Get
            Set
                Me.secKvarCField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property secKvarCSpecified() As Boolean
            Get
                Return Me.secKvarCFieldSpecified
            End Get
            Set
                Me.secKvarCFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property secKvarBal() As Single
            Get
                Return Me.secKvarBalField
            End Get
            Set
                Me.secKvarBalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property secKvarBalSpecified() As Boolean
            Get
                Return Me.secKvarBalFieldSpecified
            End Get
            Set
                Me.secKvarBalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property consOnA() As Long
            Get
                Return Me.consOnAField
            End Get
            Set
                ' A negative count is accepted and written unchanged. The setter does no range
                ' check.
                Me.consOnAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property consOnASpecified() As Boolean
            Get
                Return Me.consOnAFieldSpecified
            End Get
            Set
                Me.consOnAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property consOnB() As Long
            Get
                Return Me.consOnBField
            End Get
            Set
                ' Like consOnA, consOnB is not range checked. Zero is a valid stored value and is
                ' written only when consOnBSpecified is True.
                Me.consOnBField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property consOnBSpecified() As Boolean
            Get
                Return Me.consOnBFieldSpecified
            End Get
            Set
                Me.consOnBFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property consOnC() As Long
            Get
                Return Me.consOnCField
            End Get
            Set
                Me.consOnCField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property consOnCSpecified() As Boolean
            Get
                Return Me.consOnCFieldSpecified
            End Get
            Set
                Me.consOnCFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property consOnBal() As Long
            Get
                Return Me.consOnBalField
            End Get
            Set
                Me.consOnBalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property consOnBalSpecified() As Boolean
            Get
                Return Me.consOnBalFieldSpecified
            End Get
            Set
                Me.consOnBalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property consThruA() As Long
            Get
                Return Me.consThruAField
            End Get
            Set
                ' Assigning consThruA replaces the previous count. It is not compared with
                ' consOnA.
                Me.consThruAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property consThruASpecified() As Boolean
            Get
                Return Me.consThruAFieldSpecified
            End Get
            Set
                Me.consThruAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property consThruB() As Long
            Get
                Return Me.consThruBField
            End Get
            Set
                Me.consThruBField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property consThruBSpecified() As Boolean
            Get
                Return Me.consThruBFieldSpecified
            End Get
            Set
                Me.consThruBFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property consThruC() As Long
            Get
                Return Me.consThruCField
            End Get
            Set
                Me.consThruCField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property consThruCSpecified() As Boolean
            Get
                Return Me.consThruCFieldSpecified
            End Get
            Set
                Me.consThruCFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property consThruBal() As Long
            Get
                Return Me.consThruBalField
            End Get
            Set
                ' consThruBal is assigned independently. It is not the sum of consThruA, consThruB
                ' and consThruC unless the caller makes it so.
                Me.consThruBalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property consThruBalSpecified() As Boolean
            Get
                Return Me.consThruBalFieldSpecified
            End Get
            Set
                ' Setting this flag True while consThruBal is still at its default writes an
                ' explicit 0 count.
                Me.consThruBalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property baseKvCalc() As Single
            Get
                Return Me.baseKvCalcField
            End Get
            Set
                ' baseKvCalc is written only when baseKvCalcSpecified is True. A 0 read back with
                ' a False flag means the element was missing.
                Me.baseKvCalcField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property baseKvCalcSpecified() As Boolean
            Get
                Return Me.baseKvCalcFieldSpecified
            End Get
            Set
                ' The flag and value are set separately and are only read when the object is
                ' serialized. Assigning baseKvCalc before or after setting this flag True
                ' therefore gives the same output.
                Me.baseKvCalcFieldSpecified = value
            End Set
        End Property
        
    End Class
    
End Namespace
