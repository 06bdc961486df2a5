' Adds two free-text classification strings to the line base type for XML serialization; a string
' left as Nothing is omitted from the written element.
Imports System.Xml.Serialization

Namespace OD_OA

    ''' <summary>
    ''' The attributes place the type in the declared XML namespace and let the debugger skip its
    ''' one-line accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class genericLineFeature
        Inherits mspLineObject

        Private featureTypeField As String

        Private featureSubtypeField As String

        '''<remarks/>
        Public Property featureType() As String
            Get
                Return Me.featureTypeField
            End Get
            Set(ByVal value As String)
                ' No check is made on the value, so any text is stored and written, and an empty
                ' string produces an empty element rather than none.
                Me.featureTypeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property featureSubtype() As String
            Get
                Return Me.featureSubtypeField
            End Get
            Set(ByVal value As String)
                Me.featureSubtypeField = value
            End Set
        End Property
    End Class

End Namespace
