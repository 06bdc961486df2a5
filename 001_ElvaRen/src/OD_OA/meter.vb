' Describes a meter as a device rather than a point object. Because it inherits mspDevice, it has
' service dates and a device class but no map location. It adds identity strings, a list of seal
' numbers, and nested nameplate and utilityInfo objects. All of its own members are reference
' types, so none needs a Specified flag, and each is omitted when Nothing.
Namespace OD_OA
    <System.SerializableAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class meter
        Inherits mspDevice

        Private meterNoField As String

        Private serialNumberField As String

        Private meterTypeField As String

        Private manufacturerField As String

        ''' <summary>
        ''' The setter stores the given array reference, so later changes to the caller's array show
        ''' up in this meter.
        ''' </summary>
        Private sealNumberListField() As String

        Private aMRTypeField As String

        Private nameplateField As nameplate

        Private utilityInfoField As utilityInfo

        Public Property meterNo() As String
            Get
                Return Me.meterNoField
            End Get
            Set(value As String)
                Me.meterNoField = value
            End Set
        End Property

        Public Property serialNumber() As String
            Get
                Return Me.serialNumberField
            End Get
            Set(value As String)
                Me.serialNumberField = value
            End Set
        End Property

        Public Property meterType() As String
            Get
                Return Me.meterTypeField
            End Get
            Set(value As String)
                Me.meterTypeField = value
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

        ''' <summary>
        ''' Written as a sealNumberList wrapper element holding one sealNumber element per entry.
        ''' With IsNullable False, no entry is written as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("sealNumber", IsNullable:=False)>
        Public Property sealNumberList() As String()
            Get
                Return Me.sealNumberListField
            End Get
            Set(value As String())
                Me.sealNumberListField = value
            End Set
        End Property

        ''' <summary>
        ''' The property name is AMRType while its field is aMRTypeField. The XML element takes the
        ''' property name.
        ''' </summary>
        Public Property AMRType() As String
            Get
                Return Me.aMRTypeField
            End Get
            Set(value As String)
                Me.aMRTypeField = value
            End Set
        End Property

        Public Property nameplate() As nameplate
            Get
                Return Me.nameplateField
            End Get
            Set(value As nameplate)
                Me.nameplateField = value
            End Set
        End Property

        Public Property utilityInfo() As utilityInfo
            Get
                Return Me.utilityInfoField
            End Get
            Set(value As utilityInfo)
                Me.utilityInfoField = value
            End Set
        End Property

    End Class
End Namespace
