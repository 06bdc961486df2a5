' Abstract base for overcurrent devices, deriving from mspSwitchingDevice and adding whether a
' bypass exists and the last service date. XmlInclude lists recloser, fuse, sectionalizer and
' breaker. That lets a member or array typed as this class, such as the list in
' overcurrentDeviceBank, hold any of them with an xsi:type tag.
Namespace OD_OA
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(recloser)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(fuse)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(sectionalizer)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(breaker)),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public MustInherit Class mspOverCurrentDevice
        Inherits mspSwitchingDevice

        ''' <summary>
        ''' This pair gives three states. bypassExistsSpecified False leaves the element out. True
        ''' with bypassExists False writes false. True with bypassExists True writes true.
        ''' </summary>
        Private bypassExistsField As Boolean

        Private bypassExistsFieldSpecified As Boolean

        ''' <summary>
        ''' Same pattern: lastService reaches the XML only when lastServiceSpecified is True.
        ''' </summary>
        Private lastServiceField As Date

        Private lastServiceFieldSpecified As Boolean

        Public Property bypassExists() As Boolean
            Get
                Return Me.bypassExistsField
            End Get
            Set(value As Boolean)
                Me.bypassExistsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property bypassExistsSpecified() As Boolean
            Get
                Return Me.bypassExistsFieldSpecified
            End Get
            Set(value As Boolean)
                Me.bypassExistsFieldSpecified = value
            End Set
        End Property

        Public Property lastService() As Date
            Get
                Return Me.lastServiceField
            End Get
            Set(value As Date)
                Me.lastServiceField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property lastServiceSpecified() As Boolean
            Get
                Return Me.lastServiceFieldSpecified
            End Get
            Set(value As Boolean)
                Me.lastServiceFieldSpecified = value
            End Set
        End Property

    End Class
End Namespace
