' Abstract base for objects placed at a point, adding a map location geometry, a grid location
' string, a rotation and a facility ID to mspObject. Its XmlInclude list names the types
' XmlSerializer must accept wherever an mspPointObject is declared. An instance of a type it
' cannot recognize there makes serialization fail with an InvalidOperationException. Derived
' classes such as measurementDevice and loadManagementDevice inherit these members, and
' XmlSerializer writes them before the derived type's own elements.
Namespace OD_OA
    ''' <summary>
    ''' New point classes are added to this list so the serializer recognizes them where an
    ''' mspPointObject is expected.
    ''' </summary>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(spatialFeatureGroup)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(genericPointFeature)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(secondaryJunctionBox)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(primaryCabinet)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(streetLight)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(riser)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(powerSystemDevice)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(pole)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(measurementDevice)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(loadManagementDevice)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(genericAnnotationFeature)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mspConnectivityPoint)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mspElectricPoint)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(substation)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(fakeNodeSection)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mspMotorGenerator)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(generator)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(motor)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(serviceLocation)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mspBankObject)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(capacitorBank)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(mspSwitchingBank)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(switchDeviceBank)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(overcurrentDeviceBank)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(transformerBank)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(regulatorBank)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(station)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(scadaPoint)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(outageDetectionDevice)),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.multispeak.org/Version_3.0")>
    Public MustInherit Class mspPointObject
        Inherits mspObject

        ''' <summary>
        ''' Declared as PointType, so the location holds either a coord or a coordinates element
        ''' through PointType.Item. Nothing omits it.
        ''' </summary>
        Private mapLocationField As PointType

        ''' <summary>
        ''' Free-form string. Nothing here ties it to mapLocation.
        ''' </summary>
        Private gridLocationField As String

        ''' <summary>
        ''' Rotation is written only when rotationSpecified is True, so a rotation of 0 is sent only
        ''' by setting the flag.
        ''' </summary>
        Private rotationField As Single

        Private rotationFieldSpecified As Boolean

        Private facilityIDField As String

        Public Property mapLocation() As PointType
            Get
                Return Me.mapLocationField
            End Get
            Set(value As PointType)
                Me.mapLocationField = value
            End Set
        End Property

        Public Property gridLocation() As String
            Get
                Return Me.gridLocationField
            End Get
            Set(value As String)
                Me.gridLocationField = value
            End Set
        End Property

        Public Property rotation() As Single
            Get
                Return Me.rotationField
            End Get
            Set(value As Single)
                Me.rotationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property rotationSpecified() As Boolean
            Get
                Return Me.rotationFieldSpecified
            End Get
            Set(value As Boolean)
                Me.rotationFieldSpecified = value
            End Set
        End Property

        Public Property facilityID() As String
            Get
                Return Me.facilityIDField
            End Get
            Set(value As String)
                Me.facilityIDField = value
            End Set
        End Property

    End Class
End Namespace
