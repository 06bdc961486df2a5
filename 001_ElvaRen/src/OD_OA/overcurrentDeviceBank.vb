' A switching bank holding its overcurrent devices as an array of the abstract
' mspOverCurrentDevice.
Namespace OD_OA

    <System.SerializableAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class overcurrentDeviceBank
        Inherits mspSwitchingBank

        Private mspOverCurrentDeviceListField() As mspOverCurrentDevice

        ''' <summary>
        ''' Written inside an mspOverCurrentDeviceList wrapper element. Each item's concrete class,
        ''' such as fuse or breaker, is resolved through mspOverCurrentDevice's XmlInclude list and
        ''' marked with xsi:type.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)>
        Public Property mspOverCurrentDeviceList() As mspOverCurrentDevice()
            Get
                Return Me.mspOverCurrentDeviceListField
            End Get
            Set(value As mspOverCurrentDevice())
                Me.mspOverCurrentDeviceListField = value
            End Set
        End Property

    End Class

End Namespace
