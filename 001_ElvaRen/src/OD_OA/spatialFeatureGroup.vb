' Groups many kinds of network features under one point object. For each kind it holds an array
' that XmlSerializer writes as repeated elements directly inside the group, with no wrapper. The
' 21 arrays are independent of one another. A Nothing or empty array writes no elements, and
' reading XML fills only the arrays whose elements appear. The group is itself an mspPointObject,
' so it carries its own mapLocation and other base members, which are written before the arrays.
' Each setter stores the caller's array reference without copying.
Namespace OD_OA

    <System.SerializableAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class spatialFeatureGroup
        Inherits mspPointObject

        ''' <summary>
        ''' Element names come from the XmlElement strings, not the property names. Renaming a
        ''' property therefore keeps the XML unchanged, while editing a string changes the XML
        ''' format.
        ''' </summary>
        Private capacitorBankField() As capacitorBank

        Private loadManagementDeviceField() As loadManagementDevice

        Private measurementDeviceField() As measurementDevice

        ''' <summary>
        ''' meter inherits mspDevice rather than mspPointObject, so meters in this group carry
        ''' service dates but no mapLocation of their own.
        ''' </summary>
        Private meterField() As meter

        Private outageDetectionDeviceField() As outageDetectionDevice

        Private overcurrentDeviceBankField() As overcurrentDeviceBank

        Private poleField() As pole

        Private powerSystemDeviceField() As powerSystemDevice

        Private regulatorBankField() As regulatorBank

        Private riserField() As riser

        Private serviceLocationField() As serviceLocation

        Private streetLightField() As streetLight

        Private substationField() As substation

        Private primaryCabnetField() As primaryCabinet

        Private switchDeviceBankField() As switchDeviceBank

        Private transformerBankField() As transformerBank

        ''' <summary>
        ''' The four line array types, ohPrimaryLine through ugSecondaryLine, are not among the
        ''' types in mspPointObject's XmlInclude list; neither is meter.
        ''' </summary>
        Private ohPrimaryLineField() As ohPrimaryLine

        Private ohSecondaryLineField() As ohSecondaryLine

        Private ugPrimaryLineField() As ugPrimaryLine

        Private ugSecondaryLineField() As ugSecondaryLine

        Private secondaryJunctionBoxField() As secondaryJunctionBox

        ''' <summary>
        ''' These arrays have a fixed size. To add one item, a caller builds a new, longer array and
        ''' assigns it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("capacitorBank")>
        Public Property capacitorBank() As capacitorBank()
            Get
                Return Me.capacitorBankField
            End Get
            Set(value As capacitorBank())
                Me.capacitorBankField = value
            End Set
        End Property

        ''' <summary>
        ''' Each item is a full loadManagementDevice, so its own Specified flags still decide which
        ''' of its value members are written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("loadManagementDevice")>
        Public Property loadManagementDevice() As loadManagementDevice()
            Get
                Return Me.loadManagementDeviceField
            End Get
            Set(value As loadManagementDevice())
                Me.loadManagementDeviceField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("measurementDevice")>
        Public Property measurementDevice() As measurementDevice()
            Get
                Return Me.measurementDeviceField
            End Get
            Set(value As measurementDevice())
                Me.measurementDeviceField = value
            End Set
        End Property

        ''' <summary>
        ''' For example, three meter elements in the group's XML read back as a meter array of
        ''' length 3, in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("meter")>
        Public Property meter() As meter()
            Get
                Return Me.meterField
            End Get
            Set(value As meter())
                Me.meterField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("outageDetectionDevice")>
        Public Property outageDetectionDevice() As outageDetectionDevice()
            Get
                Return Me.outageDetectionDeviceField
            End Get
            Set(value As outageDetectionDevice())
                Me.outageDetectionDeviceField = value
            End Set
        End Property

        ''' <summary>
        ''' Each overcurrentDeviceBank entry nests its own mspOverCurrentDeviceList, so the devices
        ''' reached this way sit two levels below the group.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("overcurrentDeviceBank")>
        Public Property overcurrentDeviceBank() As overcurrentDeviceBank()
            Get
                Return Me.overcurrentDeviceBankField
            End Get
            Set(value As overcurrentDeviceBank())
                Me.overcurrentDeviceBankField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("pole")>
        Public Property pole() As pole()
            Get
                Return Me.poleField
            End Get
            Set(value As pole())
                Me.poleField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("powerSystemDevice")>
        Public Property powerSystemDevice() As powerSystemDevice()
            Get
                Return Me.powerSystemDeviceField
            End Get
            Set(value As powerSystemDevice())
                Me.powerSystemDeviceField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("regulatorBank")>
        Public Property regulatorBank() As regulatorBank()
            Get
                Return Me.regulatorBankField
            End Get
            Set(value As regulatorBank())
                Me.regulatorBankField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("riser")>
        Public Property riser() As riser()
            Get
                Return Me.riserField
            End Get
            Set(value As riser())
                Me.riserField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("serviceLocation")>
        Public Property serviceLocation() As serviceLocation()
            Get
                Return Me.serviceLocationField
            End Get
            Set(value As serviceLocation())
                Me.serviceLocationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("streetLight")>
        Public Property streetLight() As streetLight()
            Get
                Return Me.streetLightField
            End Get
            Set(value As streetLight())
                Me.streetLightField = value
            End Set
        End Property

        ''' <summary>
        ''' This array holds full substation objects, unlike measurementDevice.substation, which is
        ''' only a name string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("substation")>
        Public Property substation() As substation()
            Get
                Return Me.substationField
            End Get
            Set(value As substation())
                Me.substationField = value
            End Set
        End Property

        ''' <summary>
        ''' The field, property and element name are all spelled primaryCabnet, while the item type
        ''' is primaryCabinet. XML read or written through this class uses the primaryCabnet element
        ''' name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("primaryCabnet")>
        Public Property primaryCabnet() As primaryCabinet()
            Get
                Return Me.primaryCabnetField
            End Get
            Set(value As primaryCabinet())
                Me.primaryCabnetField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("switchDeviceBank")>
        Public Property switchDeviceBank() As switchDeviceBank()
            Get
                Return Me.switchDeviceBankField
            End Get
            Set(value As switchDeviceBank())
                Me.switchDeviceBankField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("transformerBank")>
        Public Property transformerBank() As transformerBank()
            Get
                Return Me.transformerBankField
            End Get
            Set(value As transformerBank())
                Me.transformerBankField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("ohPrimaryLine")>
        Public Property ohPrimaryLine() As ohPrimaryLine()
            Get
                Return Me.ohPrimaryLineField
            End Get
            Set(value As ohPrimaryLine())
                Me.ohPrimaryLineField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("ohSecondaryLine")>
        Public Property ohSecondaryLine() As ohSecondaryLine()
            Get
                Return Me.ohSecondaryLineField
            End Get
            Set(value As ohSecondaryLine())
                Me.ohSecondaryLineField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("ugPrimaryLine")>
        Public Property ugPrimaryLine() As ugPrimaryLine()
            Get
                Return Me.ugPrimaryLineField
            End Get
            Set(value As ugPrimaryLine())
                Me.ugPrimaryLineField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("ugSecondaryLine")>
        Public Property ugSecondaryLine() As ugSecondaryLine()
            Get
                Return Me.ugSecondaryLineField
            End Get
            Set(value As ugSecondaryLine())
                Me.ugSecondaryLineField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("secondaryJunctionBox")>
        Public Property secondaryJunctionBox() As secondaryJunctionBox()
            Get
                Return Me.secondaryJunctionBoxField
            End Get
            Set(value As secondaryJunctionBox())
                Me.secondaryJunctionBoxField = value
            End Set
        End Property

    End Class

End Namespace
