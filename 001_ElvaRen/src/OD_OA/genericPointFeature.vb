' Extends the point base type with two classification strings and a nested symbol object, all
' written by XmlSerializer as child elements; any of them left as Nothing produces no element.
Imports System.Xml.Serialization

Namespace OD_OA

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class genericPointFeature
        Inherits mspPointObject

        Private featureTypeField As String

        Private featureSubtypeField As String

        ''' <summary>
        ''' Serialized as a nested element built from the public members of graphicSymbol itself,
        ''' not flattened into this feature.
        ''' </summary>
        Private graphicSymbolField As graphicSymbol

        '''<remarks/>
        Public Property featureType() As String
            Get
                Return Me.featureTypeField
            End Get
            Set(ByVal value As String)
                ' Stored unchecked; an empty string still writes an empty featureType element,
                ' whereas Nothing writes none.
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

        '''<remarks/>
        Public Property graphicSymbol() As graphicSymbol
            Get
                Return Me.graphicSymbolField
            End Get
            Set(ByVal value As graphicSymbol)
                Me.graphicSymbolField = value
            End Set
        End Property
    End Class

End Namespace
