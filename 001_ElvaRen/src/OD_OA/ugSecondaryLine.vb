' Maps a line record with operating voltage, an enumerated secondary type, a conduit flag,
' manufacturer, conductor count and length source onto the electric line base type for
' XmlSerializer. Three value-type members carry Specified flags that decide whether they are
' written, so each pair has to be set together.
Namespace OD_OA

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class ugSecondaryLine
        Inherits mspElectricLine

        ''' <summary>
        ''' Single precision rounds values beyond about seven significant digits; 16777217, for
        ''' example, is stored as 16777216.
        ''' </summary>
        Private operVoltField As Single

        Private operVoltFieldSpecified As Boolean

        ''' <summary>
        ''' An enum field starts at its zero member, so uGSecType always holds some value; only
        ''' uGSecTypeFieldSpecified tells whether it was actually supplied.
        ''' </summary>
        Private uGSecTypeField As ugSecondaryLineUGSecType

        Private uGSecTypeFieldSpecified As Boolean

        Private isInConduitField As Boolean

        Private isInConduitFieldSpecified As Boolean

        Private manufacturerField As String

        Private condPerPhaseField As String

        Private lengthSrcField As String
        '''<remarks/>
        Public Property operVolt() As Single
            Get
                Return Me.operVoltField
            End Get
            Set(ByVal value As Single)
                Me.operVoltField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property operVoltSpecified() As Boolean
            Get
                Return Me.operVoltFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.operVoltFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property uGSecType() As ugSecondaryLineUGSecType
            Get
                Return Me.uGSecTypeField
            End Get
            Set(ByVal value As ugSecondaryLineUGSecType)
                ' Setting the type does not raise uGSecTypeSpecified; both must be assigned for
                ' the element to appear.
                Me.uGSecTypeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property uGSecTypeSpecified() As Boolean
            Get
                Return Me.uGSecTypeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' On deserialization the serializer sets this True when a uGSecType element is
                ' found and leaves it False otherwise.
                Me.uGSecTypeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property isInConduit() As Boolean
            Get
                Return Me.isInConduitField
            End Get
            Set(ByVal value As Boolean)
                Me.isInConduitField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property isInConduitSpecified() As Boolean
            Get
                Return Me.isInConduitFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Writing an explicit False needs this flag True; with the flag False, isInConduit
                ' is skipped whatever its value.
                Me.isInConduitFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property manufacturer() As String
            Get
                Return Me.manufacturerField
            End Get
            Set(ByVal value As String)
                Me.manufacturerField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>
        Public Property condPerPhase() As String
            Get
                ' The nonNegativeInteger data type only labels the XML schema type; this property
                ' keeps the text and performs no numeric check.
                Return Me.condPerPhaseField
            End Get
            Set(ByVal value As String)
                Me.condPerPhaseField = value
            End Set
        End Property

        '''<remarks/>
        Public Property lengthSrc() As String
            Get
                Return Me.lengthSrcField
            End Get
            Set(ByVal value As String)
                ' Stored as given; Nothing removes lengthSrc from the output.
                Me.lengthSrcField = value
            End Set
        End Property
    End Class

End Namespace
