' Geometry made of a sequence of points: an array of CoordType on top of the inherited gid and
' srsName.
Namespace OD_OA
    <System.SerializableAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public Class LineStringType
        Inherits AbstractGeometryType

        Private coordField() As CoordType

        ''' <summary>
        ''' Each array item becomes its own repeated coord element with no wrapper element. A
        ''' Nothing array writes no coord elements. The setter keeps the caller's array reference.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("coord")>
        Public Property coord() As CoordType()
            Get
                Return Me.coordField
            End Get
            Set(value As CoordType())
                Me.coordField = value
            End Set
        End Property

    End Class
End Namespace
