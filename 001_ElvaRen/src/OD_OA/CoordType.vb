' Holds one coordinate as Decimal X, Y and Z for XML serialization. Decimal cannot be Nothing, so
' Y and Z each pair with a Specified flag. XmlSerializer reads that flag to decide whether to
' write the element, and sets it to True when it reads the element. X has no flag, so it is always
' written, as 0 if never assigned.
Namespace OD_OA
    <System.SerializableAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class CoordType

        Private xField As Decimal

        Private yField As Decimal

        Private yFieldSpecified As Boolean

        Private zField As Decimal

        Private zFieldSpecified As Boolean

        Public Property X() As Decimal
            Get
                Return Me.xField
            End Get
            Set(value As Decimal)
                Me.xField = value
            End Set
        End Property

        Public Property Y() As Decimal
            Get
                Return Me.yField
            End Get
            Set(value As Decimal)
                Me.yField = value
            End Set
        End Property

        ''' <summary>
        ''' Set this to True whenever Y is assigned. For example, Y = 3.5 with YSpecified False
        ''' writes only X. XmlIgnore keeps the flag itself out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property YSpecified() As Boolean
            Get
                Return Me.yFieldSpecified
            End Get
            Set(value As Boolean)
                Me.yFieldSpecified = value
            End Set
        End Property

        Public Property Z() As Decimal
            Get
                Return Me.zField
            End Get
            Set(value As Decimal)
                Me.zField = value
            End Set
        End Property

        ''' <summary>
        ''' Works like YSpecified but independently of it, so Z can be written while Y is omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ZSpecified() As Boolean
            Get
                Return Me.zFieldSpecified
            End Get
            Set(value As Boolean)
                Me.zFieldSpecified = value
            End Set
        End Property

    End Class
End Namespace
