' Describes a line with an enumerated type, an operating voltage, a conductor count and a length
' source, mapped for XmlSerializer on top of the electric line base type. The two value-type
' members carry Specified flags because an enum or a Single always holds some value and could not
' otherwise be left out of the output.
Namespace OD_OA

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class ohSecondaryLine
        Inherits mspElectricLine

        Private secondaryTypeField As ohSecondaryLineSecondaryType

        ''' <summary>
        ''' While this is False, secondaryType is not written even if assigned, and an enum left at
        ''' its zero member cannot be told apart from one that was never set.
        ''' </summary>
        Private secondaryTypeFieldSpecified As Boolean

        ''' <summary>
        ''' Single keeps about seven significant digits, so 123456789 would be stored as 123456792.
        ''' </summary>
        Private operVoltField As Single

        Private operVoltFieldSpecified As Boolean

        Private condPerPhaseField As String

        Private lengthSrcField As String
        '''<remarks/>
        Public Property secondaryType() As ohSecondaryLineSecondaryType
            Get
                Return Me.secondaryTypeField
            End Get
            Set(ByVal value As ohSecondaryLineSecondaryType)
                Me.secondaryTypeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property secondaryTypeSpecified() As Boolean
            Get
                Return Me.secondaryTypeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.secondaryTypeFieldSpecified = value
            End Set
        End Property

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
        <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>
        Public Property condPerPhase() As String
            Get
                ' The XML schema type is a non-negative integer, but the value is kept as text and
                ' the setter accepts anything, so callers must parse and range-check it
                ' themselves.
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
