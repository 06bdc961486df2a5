' Adds a description, an enumerated point type and two feature reference strings to the point base
' type for XmlSerializer. The enum is paired with a Specified flag so it can be left out of the
' output, while the strings drop out simply by staying Nothing.
Namespace OD_OA

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class scadaPoint
        Inherits mspPointObject

        Private descriptionField As String

        Private scadaPointTypeField As scadaPointType

        ''' <summary>
        ''' False by default, so a newly built point omits scadaPointType from its XML until this is
        ''' set True.
        ''' </summary>
        Private scadaPointTypeFieldSpecified As Boolean

        ''' <summary>
        ''' The field is gISFeatureIDField but the public property is GISFeatureID, and the
        ''' serializer names the element after the property.
        ''' </summary>
        Private gISFeatureIDField As String

        Private gISFeatureTypeField As String
        '''<remarks/>
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set(ByVal value As String)
                Me.descriptionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property scadaPointType() As scadaPointType
            Get
                Return Me.scadaPointTypeField
            End Get
            Set(ByVal value As scadaPointType)
                ' Assigning the type leaves the flag untouched; set scadaPointTypeSpecified as
                ' well or the value never reaches the output.
                Me.scadaPointTypeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property scadaPointTypeSpecified() As Boolean
            Get
                Return Me.scadaPointTypeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.scadaPointTypeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property GISFeatureID() As String
            Get
                Return Me.gISFeatureIDField
            End Get
            Set(ByVal value As String)
                Me.gISFeatureIDField = value
            End Set
        End Property

        '''<remarks/>
        Public Property GISFeatureType() As String
            Get
                Return Me.gISFeatureTypeField
            End Get
            Set(ByVal value As String)
                Me.gISFeatureTypeField = value
            End Set
        End Property
    End Class

End Namespace
