' Describes an outage detection device placed as a point object, with serial number, manufacturer,
' device type, phase count, phase code, meter number and status. Four members are value types with
' companion Specified flags: outageDetectDeviceType, phases, phaseCd and outageDetectDeviceStatus.
' XmlSerializer writes each only while its flag is True and sets the flag when it reads the
' element, so callers set the flag along with the value. Strings are omitted when Nothing.
Namespace OD_OA
    <System.SerializableAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class outageDetectionDevice
        Inherits mspPointObject

        Private serialNumberField As String

        ''' <summary>
        ''' Enum field that starts at its zero value. With the flag False no type is written, and
        ''' readers see it as absent rather than as that first value.
        ''' </summary>
        Private outageDetectDeviceTypeField As outageDetectDeviceType

        Private outageDetectDeviceTypeFieldSpecified As Boolean

        Private manufacturerField As String

        ''' <summary>
        ''' phases is a Long count while phaseCd holds an enum code. The two are set and flagged
        ''' separately, and nothing here checks that they agree. For example, setting phases without
        ''' phaseCd writes only phases.
        ''' </summary>
        Private phasesField As Long

        Private phasesFieldSpecified As Boolean

        Private phaseCdField As phaseCd

        Private phaseCdFieldSpecified As Boolean

        ''' <summary>
        ''' Plain meter number string, not a reference to a meter object.
        ''' </summary>
        Private meterNoField As String

        ''' <summary>
        ''' After reading XML that has no status element, outageDetectDeviceStatusSpecified is False
        ''' and the property holds the enum's zero value. The flag, not the value, tells whether a
        ''' status was sent.
        ''' </summary>
        Private outageDetectDeviceStatusField As outageDetectDeviceStatus

        Private outageDetectDeviceStatusFieldSpecified As Boolean

        Public Property serialNumber() As String
            Get
                Return Me.serialNumberField
            End Get
            Set(value As String)
                Me.serialNumberField = value
            End Set
        End Property

        Public Property outageDetectDeviceType() As outageDetectDeviceType
            Get
                Return Me.outageDetectDeviceTypeField
            End Get
            Set(value As outageDetectDeviceType)
                Me.outageDetectDeviceTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property outageDetectDeviceTypeSpecified() As Boolean
            Get
                Return Me.outageDetectDeviceTypeFieldSpecified
            End Get
            Set(value As Boolean)
                Me.outageDetectDeviceTypeFieldSpecified = value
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

        Public Property phaseCd() As phaseCd
            Get
                Return Me.phaseCdField
            End Get
            Set(value As phaseCd)
                Me.phaseCdField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property phaseCdSpecified() As Boolean
            Get
                Return Me.phaseCdFieldSpecified
            End Get
            Set(value As Boolean)
                Me.phaseCdFieldSpecified = value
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

        Public Property outageDetectDeviceStatus() As outageDetectDeviceStatus
            Get
                Return Me.outageDetectDeviceStatusField
            End Get
            Set(value As outageDetectDeviceStatus)
                Me.outageDetectDeviceStatusField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property outageDetectDeviceStatusSpecified() As Boolean
            Get
                Return Me.outageDetectDeviceStatusFieldSpecified
            End Get
            Set(value As Boolean)
                Me.outageDetectDeviceStatusFieldSpecified = value
            End Set
        End Property

    End Class
End Namespace
