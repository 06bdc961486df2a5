' Extends the electric line base type with an operating voltage, a conduit flag, a manufacturer, a
' conductor count and a length source for XmlSerializer. The Single voltage and the Boolean
' conduit flag each have a Specified companion, because neither can hold an empty value and would
' otherwise always be written.
Namespace OD_OA

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class ugPrimaryLine
        Inherits mspElectricLine

        Private operVoltField As Single

        Private operVoltFieldSpecified As Boolean

        ''' <summary>
        ''' If isInConduit is set to False but its flag is left False, the receiver gets no element
        ''' at all rather than an explicit False.
        ''' </summary>
        Private isInConduitField As Boolean

        Private isInConduitFieldSpecified As Boolean

        Private manufacturerField As String

        Private condPerPhaseField As String

        Private lengthSrcField As String
        '''<remarks/>
        Public Property operVolt() As Single
            Get
                ' Returns the stored Single even when operVoltSpecified is False, in which case it
                ' is 0 on a fresh instance and carries no meaning.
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
                Me.isInConduitFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property manufacturer() As String
            Get
                Return Me.manufacturerField
            End Get
            Set(ByVal value As String)
                ' Nothing omits the manufacturer element; an empty string writes an empty one.
                Me.manufacturerField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>
        Public Property condPerPhase() As String
            Get
                ' Kept as text though the schema type is nonNegativeInteger; a value such as "-3"
                ' or "two" is stored unchecked.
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
                Me.lengthSrcField = value
            End Set
        End Property
    End Class

End Namespace
