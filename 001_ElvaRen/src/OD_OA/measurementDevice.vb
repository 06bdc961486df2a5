' Describes a measurement device located as a point object. It holds the device type, an eaLoc
' record, substation and feeder names, a phase code, a status and a point identifier.
' measurementDeviceType, phaseCd and measurementDeviceStatus are enums, so each carries a
' Specified flag that decides whether XmlSerializer writes it. eaLoc and the strings are reference
' types and are left out when Nothing. Reading XML back sets each flag when its element is
' present.
Namespace OD_OA

    <System.SerializableAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class measurementDevice
        Inherits mspPointObject

        ''' <summary>
        ''' Starts at the enum's zero value. While measurementDeviceTypeSpecified is False that
        ''' value is not written, so readers see no type rather than the first enum member.
        ''' </summary>
        Private measurementDeviceTypeField As measurementDeviceType

        Private measurementDeviceTypeFieldSpecified As Boolean

        ''' <summary>
        ''' Reference to a nested eaLoc object. No flag is needed, since Nothing omits the element.
        ''' </summary>
        Private eaLocField As eaLoc

        ''' <summary>
        ''' substation and feeder are typed as String, so the XML holds only the names, not nested
        ''' objects.
        ''' </summary>
        Private substationField As String

        Private feederField As String

        Private phaseCdField As phaseCd

        ''' <summary>
        ''' Each enum member needs its own flag. For example, setting phaseCd and
        ''' measurementDeviceType but only phaseCdSpecified writes only phaseCd.
        ''' </summary>
        Private phaseCdFieldSpecified As Boolean

        Private measurementDeviceStatusField As measurementDeviceStatus

        Private measurementDeviceStatusFieldSpecified As Boolean

        Private pointIDField As String

        Public Property measurementDeviceType() As measurementDeviceType
            Get
                Return Me.measurementDeviceTypeField
            End Get
            Set(value As measurementDeviceType)
                Me.measurementDeviceTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property measurementDeviceTypeSpecified() As Boolean
            Get
                Return Me.measurementDeviceTypeFieldSpecified
            End Get
            Set(value As Boolean)
                Me.measurementDeviceTypeFieldSpecified = value
            End Set
        End Property

        Public Property eaLoc() As eaLoc
            Get
                Return Me.eaLocField
            End Get
            Set(value As eaLoc)
                Me.eaLocField = value
            End Set
        End Property

        Public Property substation() As String
            Get
                Return Me.substationField
            End Get
            Set(value As String)
                Me.substationField = value
            End Set
        End Property

        Public Property feeder() As String
            Get
                Return Me.feederField
            End Get
            Set(value As String)
                Me.feederField = value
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

        Public Property measurementDeviceStatus() As measurementDeviceStatus
            Get
                Return Me.measurementDeviceStatusField
            End Get
            Set(value As measurementDeviceStatus)
                Me.measurementDeviceStatusField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property measurementDeviceStatusSpecified() As Boolean
            Get
                Return Me.measurementDeviceStatusFieldSpecified
            End Get
            Set(value As Boolean)
                Me.measurementDeviceStatusFieldSpecified = value
            End Set
        End Property

        Public Property pointID() As String
            Get
                Return Me.pointIDField
            End Get
            Set(value As String)
                Me.pointIDField = value
            End Set
        End Property

    End Class

End Namespace
