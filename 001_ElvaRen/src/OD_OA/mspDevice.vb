' Abstract base for devices: it holds a device class, in-service and out-of-service dates, and a
' facility ID on top of mspObject. XmlInclude names meter, so a member declared as mspDevice can
' carry a meter, tagged with xsi:type. Date cannot be Nothing, so both Date members use Specified
' flags. Without them every device would be written with the default Date value.
Namespace OD_OA

    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(meter)),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public MustInherit Class mspDevice
        Inherits mspObject

        Private deviceClassField As String

        ''' <summary>
        ''' An in-service date is written only when inServiceDateSpecified is True. The two date
        ''' flags are separate, so a device may send one date and not the other.
        ''' </summary>
        Private inServiceDateField As Date

        Private inServiceDateFieldSpecified As Boolean

        Private outServiceDateField As Date

        Private outServiceDateFieldSpecified As Boolean

        ''' <summary>
        ''' This class declares its own facilityID, separate from the one declared in
        ''' mspPointObject.
        ''' </summary>
        Private facilityIDField As String

        Public Property deviceClass() As String
            Get
                Return Me.deviceClassField
            End Get
            Set(value As String)
                Me.deviceClassField = value
            End Set
        End Property

        Public Property inServiceDate() As Date
            Get
                Return Me.inServiceDateField
            End Get
            Set(value As Date)
                Me.inServiceDateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property inServiceDateSpecified() As Boolean
            Get
                Return Me.inServiceDateFieldSpecified
            End Get
            Set(value As Boolean)
                Me.inServiceDateFieldSpecified = value
            End Set
        End Property

        Public Property outServiceDate() As Date
            Get
                Return Me.outServiceDateField
            End Get
            Set(value As Date)
                Me.outServiceDateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property outServiceDateSpecified() As Boolean
            Get
                Return Me.outServiceDateFieldSpecified
            End Get
            Set(value As Boolean)
                Me.outServiceDateFieldSpecified = value
            End Set
        End Property

        Public Property facilityID() As String
            Get
                Return Me.facilityIDField
            End Get
            Set(value As String)
                Me.facilityIDField = value
            End Set
        End Property

    End Class

End Namespace
