' Point geometry whose single Item holds either a CoordType or a CoordinatesType.
Namespace OD_OA
    <System.SerializableAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class PointType
        Inherits AbstractGeometryType

        Private itemField As Object

        ''' <summary>
        ''' The runtime type picks the element name: a CoordType is written as coord and a
        ''' CoordinatesType as coordinates, and reading reverses the mapping. Any other object in
        ''' Item makes serialization throw.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("coord", GetType(CoordType)),
         System.Xml.Serialization.XmlElementAttribute("coordinates", GetType(CoordinatesType))>
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property

    End Class
End Namespace
