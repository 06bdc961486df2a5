' Base for the geometry types. It gives them an optional gid and srsName, both written as XML
' attributes. Being MustInherit, it is never created directly. XmlInclude lists LineStringType and
' PointType, so a member declared as this type can hold either one, and XmlSerializer tags the
' element with xsi:type to say which.
Namespace OD_OA
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LineStringType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PointType)),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public MustInherit Class AbstractGeometryType

        Private gidField As String

        Private srsNameField As String

        ''' <summary>
        ''' Maps to an xs:ID attribute. When gid is Nothing the attribute is left out entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="ID")>
        Public Property gid() As String
            Get
                Return Me.gidField
            End Get
            Set(value As String)
                Me.gidField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="anyURI")>
        Public Property srsName() As String
            Get
                Return Me.srsNameField
            End Get
            Set(value As String)
                Me.srsNameField = value
            End Set
        End Property

    End Class
End Namespace
