' Adds a single free-text box type string to the point base type so XmlSerializer can write or
' read it as a child element.
Namespace OD_OA

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class secondaryJunctionBox
        Inherits mspPointObject

        Private junctionBoxTypeField As String
        '''<remarks/>
        Public Property junctionBoxType() As String
            Get
                Return Me.junctionBoxTypeField
            End Get
            Set(ByVal value As String)
                ' Accepts any text unchecked; Nothing leaves the element out of the output
                ' entirely.
                Me.junctionBoxTypeField = value
            End Set
        End Property
    End Class

End Namespace
