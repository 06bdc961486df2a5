' Describes a load management device placed as a point object. It holds identity strings, a phase
' count, a deviceStatus value, a power limit, and links to a meter by meterID and meterNo. The
' three value-type members (phases, status, powerLimit) cannot be Nothing, so each has a companion
' Specified flag. XmlSerializer writes one of them only while its flag is True, and sets the flag
' when it reads the element. String members have no flag and are simply omitted when Nothing.
' Members inherited from mspPointObject are written before these.
Namespace OD_OA

    <System.SerializableAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class loadManagementDevice
        Inherits mspPointObject

        Private serialNumberField As String

        Private deviceTypeField As String

        Private manufacturerField As String

        ''' <summary>
        ''' Long, so the field defaults to 0. That 0 reaches the XML only if phasesSpecified is also
        ''' True.
        ''' </summary>
        Private phasesField As Long

        Private phasesFieldSpecified As Boolean

        ''' <summary>
        ''' Enum field that starts at the enum's zero value. That value is written only when
        ''' statusSpecified is True, so an unset status is not sent.
        ''' </summary>
        Private statusField As deviceStatus

        Private statusFieldSpecified As Boolean

        Private powerLimitField As Single

        Private powerLimitFieldSpecified As Boolean

        ''' <summary>
        ''' meterID and meterNo are independent strings. Nothing here keeps them consistent with
        ''' each other.
        ''' </summary>
        Private meterIDField As String

        Private meterNoField As String

        Public Property serialNumber() As String
            Get
                Return Me.serialNumberField
            End Get
            Set(value As String)
                Me.serialNumberField = value
            End Set
        End Property

        Public Property deviceType() As String
            Get
                Return Me.deviceTypeField
            End Get
            Set(value As String)
                Me.deviceTypeField = value
            End Set
        End Property

        Public Property manufacturer() As String
            Get
                Return Me.manufacturerField
            End Get
            Set(value As String)
                Me.manufacturerField = value
            End Set
        End Property

        Public Property phases() As Long
            Get
                Return Me.phasesField
            End Get
            Set(value As Long)
                Me.phasesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property phasesSpecified() As Boolean
            Get
                Return Me.phasesFieldSpecified
            End Get
            Set(value As Boolean)
                Me.phasesFieldSpecified = value
            End Set
        End Property

        Public Property status() As deviceStatus
            Get
                Return Me.statusField
            End Get
            Set(value As deviceStatus)
                Me.statusField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property statusSpecified() As Boolean
            Get
                Return Me.statusFieldSpecified
            End Get
            Set(value As Boolean)
                Me.statusFieldSpecified = value
            End Set
        End Property

        Public Property powerLimit() As Single
            Get
                Return Me.powerLimitField
            End Get
            Set(value As Single)
                Me.powerLimitField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting powerLimit to 50 without setting this flag leaves powerLimit out of the output
        ''' entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property powerLimitSpecified() As Boolean
            Get
                Return Me.powerLimitFieldSpecified
            End Get
            Set(value As Boolean)
                Me.powerLimitFieldSpecified = value
            End Set
        End Property

        Public Property meterID() As String
            Get
                Return Me.meterIDField
            End Get
            Set(value As String)
                Me.meterIDField = value
            End Set
        End Property

        Public Property meterNo() As String
            Get
                Return Me.meterNoField
            End Get
            Set(value As String)
                Me.meterNoField = value
            End Set
        End Property

    End Class

End Namespace
