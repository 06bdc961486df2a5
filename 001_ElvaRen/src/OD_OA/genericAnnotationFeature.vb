' A point object that carries annotation text with a feature type, subtype and scale, on top of
' the location members it inherits from mspPointObject. The string members are left out of the XML
' when Nothing. Scale is a Single, so it is written only when scaleSpecified is True. This lets a
' scale of 0 be sent on purpose, and lets an absent scale be told apart from 0.
Namespace OD_OA
    <System.SerializableAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class genericAnnotationFeature
        Inherits mspPointObject

        Private featureTypeField As String

        Private featureSubtypeField As String

        Private scaleField As Single

        Private scaleFieldSpecified As Boolean

        Private annotationField As String

        Public Property featureType() As String
            Get
                Return Me.featureTypeField
            End Get
            Set(value As String)
                Me.featureTypeField = value
            End Set
        End Property

        Public Property featureSubtype() As String
            Get
                Return Me.featureSubtypeField
            End Get
            Set(value As String)
                Me.featureSubtypeField = value
            End Set
        End Property

        Public Property scale() As Single
            Get
                Return Me.scaleField
            End Get
            Set(value As Single)
                Me.scaleField = value
            End Set
        End Property

        ''' <summary>
        ''' Set this to True whenever scale holds a value meant to be sent. Deserialization sets it
        ''' when a scale element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property scaleSpecified() As Boolean
            Get
                Return Me.scaleFieldSpecified
            End Get
            Set(value As Boolean)
                Me.scaleFieldSpecified = value
            End Set
        End Property

        Public Property annotation() As String
            Get
                Return Me.annotationField
            End Get
            Set(value As String)
                Me.annotationField = value
            End Set
        End Property

    End Class
End Namespace
