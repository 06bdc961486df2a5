' Carries coordinates as one text string plus three attribute strings named decimal, cs and ts.
' The constructor sets them to ".", "," and " ". Those values match the DefaultValue attributes,
' so XmlSerializer leaves each attribute out while it still holds its default and writes it only
' once changed. On reading, an absent attribute keeps the constructor's value.
Namespace OD_OA
    <System.SerializableAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class CoordinatesType

        Private decimalField As String

        Private csField As String

        Private tsField As String

        Private valueField As String

        ''' <summary>
        ''' XmlSerializer calls this constructor before filling the object, so attributes missing
        ''' from the XML come back as these defaults rather than Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.decimalField = "."
            Me.csField = ","
            Me.tsField = " "
        End Sub

        <System.Xml.Serialization.XmlAttributeAttribute(),
         System.ComponentModel.DefaultValueAttribute(".")>
        Public Property [decimal]() As String
            Get
                Return Me.decimalField
            End Get
            Set(value As String)
                Me.decimalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),
         System.ComponentModel.DefaultValueAttribute(",")>
        Public Property cs() As String
            Get
                Return Me.csField
            End Get
            Set(value As String)
                Me.csField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute(),
         System.ComponentModel.DefaultValueAttribute(" ")>
        Public Property ts() As String
            Get
                Return Me.tsField
            End Get
            Set(value As String)
                Me.tsField = value
            End Set
        End Property

        ''' <summary>
        ''' Becomes the element's text content. Nothing in this class splits it by cs or ts. For
        ''' example, a new instance with Value "1,2" is written as just that text with no
        ''' attributes; changing cs to ";" adds a cs attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set(value As String)
                Me.valueField = value
            End Set
        End Property

    End Class
End Namespace
