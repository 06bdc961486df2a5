' Stands in for ArcObjects: declarations of the ESRI.ArcGIS.Geodatabase namespace that the plug-ins use.
' Tables, rows, fields, filters and selection sets live in Model/Geodatabase.vb; the network objects in
' Model/Network.vb.
Imports ESRI.ArcGIS.Geometry

Namespace ESRI.ArcGIS.Geodatabase

    ' ---- rows and features ----
    <ComImport(), Guid("5CF2EE99-138D-55DB-A75E-D73CB2E11672")>
    Public Interface IRowBuffer
        ReadOnly Property Fields As IFields
        ReadOnly Property Value(index As Integer) As Object
    End Interface

    <ComImport(), Guid("375BD19A-4FCC-58AD-9ACF-293152B641AA")>
    Public Interface IRow
        Inherits IRowBuffer
        ReadOnly Property OID As Integer
        Sub Store()
    End Interface

    <ComImport(), Guid("72B16E2A-6482-5DD1-A94B-7C7E56FC88E9")>
    Public Interface IObject
        Inherits IRow
        ReadOnly Property [Class] As IObjectClass
    End Interface

    <ComImport(), Guid("84CF7EF8-8FED-5015-ABC0-ABBFECCDD298")>
    Public Interface IFeature
        Inherits IObject
        Property Shape As IGeometry
        ReadOnly Property ShapeCopy As IGeometry
    End Interface

    <ComImport(), Guid("5C450CD2-2AD1-55C1-97BF-336B09E00D1E")>
    Public Interface IFeatureEdit
        Sub Split(splitter As IGeometry)
    End Interface

    ' ---- classes and tables ----
    <ComImport(), Guid("423F89CE-8956-5845-B7F6-6259878EF5E3")>
    Public Interface IClass
        ReadOnly Property Fields As IFields
        Function FindField(name As String) As Integer
        ReadOnly Property OIDFieldName As String
    End Interface

    <ComImport(), Guid("151D2825-3C07-5544-BB57-66F8B38CE503")>
    Public Interface IObjectClass
        Inherits IClass
        ReadOnly Property ObjectClassID As Integer
        ReadOnly Property AliasName As String
    End Interface

    <ComImport(), Guid("1A90BC82-6B2D-584E-9AB5-04E7C48FCCE1")>
    Public Interface ITable
        Inherits IClass
    End Interface

    <ComImport(), Guid("E405511F-0E20-51C3-85A8-B2E744BC75CA")>
    Public Interface IFeatureClass
        Inherits IObjectClass
        ReadOnly Property FeatureClassID As Integer
        ReadOnly Property FeatureType As esriFeatureType
        ReadOnly Property ShapeType As esriGeometryType
        Function Search(filter As IQueryFilter, recycling As Boolean) As IFeatureCursor
    End Interface

    ' ---- fields, domains, subtypes ----
    <ComImport(), Guid("3E629D59-EB90-50A7-84C0-AD0E2BB0DFB6")>
    Public Interface IFields
        ReadOnly Property FieldCount As Integer
        ReadOnly Property Field(index As Integer) As IField
        Function FindField(name As String) As Integer
    End Interface

    <ComImport(), Guid("7FB403C4-E73D-5C04-AC69-C34CBBB6069F")>
    Public Interface IField
        ReadOnly Property Name As String
        ReadOnly Property Type As esriFieldType
        ReadOnly Property Domain As IDomain
    End Interface

    ''' <summary>
    ''' Declares no members in this stub; the ArcObjects IDomain carries Name, Description,
    ''' FieldType, DomainID and the merge and split policies.
    ''' </summary>
    <ComImport(), Guid("C9E63D53-80AB-5FB2-BA7E-7FA5ABCD4B85")>
    Public Interface IDomain
    End Interface

    <ComImport(), Guid("CD4D666F-5D6E-53BF-97BB-32802F4E254A")>
    Public Interface ICodedValueDomain
        Inherits IDomain
        ReadOnly Property CodeCount As Integer
        ReadOnly Property Value(index As Integer) As Object
        ReadOnly Property Name(index As Integer) As String
    End Interface

    <ComImport(), Guid("7FE5C018-CD32-5115-8075-C47F03079DD3")>
    Public Interface ISubtypes
        ReadOnly Property HasSubtype As Boolean
        ReadOnly Property SubtypeFieldName As String
        ReadOnly Property Subtypes As IEnumSubtype
    End Interface

    <ComImport(), Guid("A6A897C6-3367-5651-A27E-9E3E8E748C1B")>
    Public Interface IEnumSubtype
        Function [Next](<Out()> ByRef subtypeCode As Integer) As String
        Sub Reset()
    End Interface

    ' ---- cursors, filters, selections ----
    <ComImport(), Guid("8C9F8EF7-69AB-5FB2-AABF-A81143F83B53")>
    Public Interface ICursor
        Function NextRow() As IRow
    End Interface

    <ComImport(), Guid("555C1DF5-C808-5FE4-8963-C0D8ED0692FE")>
    Public Interface IFeatureCursor
        Function NextFeature() As IFeature
    End Interface

    ''' <summary>
    ''' Only WhereClause is declared, while the ArcObjects IQueryFilter also has SubFields, AddField
    ''' and OutputSpatialReference.
    ''' </summary>
    <ComImport(), Guid("735DE663-24B5-5DCF-BE7C-E92F42FAC3B3")>
    Public Interface IQueryFilter
        Property WhereClause As String
    End Interface

    <ComImport(), Guid("6D98D844-4A0F-5F3C-B5B1-1A4E4E633E32")>
    Public Interface ISpatialFilter
        Inherits IQueryFilter
        Property Geometry As IGeometry
        Property GeometryField As String
        Property SpatialRel As esriSpatialRelEnum
        Property SpatialRelDescription As String
    End Interface

    <ComImport(), Guid("B57B8DC0-1E82-5B6F-BAB6-270BB6DF710C")>
    Public Interface ISelectionSet
        ReadOnly Property Count As Integer
        ReadOnly Property IDs As IEnumIDs
        Sub Search(filter As IQueryFilter, recycling As Boolean, <Out()> ByRef cursor As ICursor)
    End Interface

    <ComImport(), Guid("F15EFD4D-733D-5607-93B0-01602B85C3B0")>
    Public Interface IEnumIDs
        Function [Next]() As Integer
        Sub Reset()
    End Interface

    <ComImport(), Guid("7BDA3410-D2E8-5BE0-9A13-1FB0A1FD311C")>
    Public Interface IEnumFeature
        Function [Next]() As IFeature
        Sub Reset()
    End Interface

    <ComImport(), Guid("6E889198-517A-5A5A-8445-72187B571C13")>
    Public Interface IEnumFeatureClass
        Function [Next]() As IFeatureClass
        Sub Reset()
    End Interface

    ''' <summary>A query filter: WhereClause only.</summary>
    <ComImport(), Guid("4EE738DF-5EE7-51E3-8319-BB1BAAFE17FA"), CoClass(GetType(QueryFilterClass))>
    Public Interface QueryFilter
        Inherits IQueryFilter
    End Interface

    ' ---- geometric and logical network ----
    <ComImport(), Guid("BBF4147D-D894-5CDA-B9FA-2DC65C69D02D")>
    Public Interface IGeometricNetwork
        ReadOnly Property Network As INetwork
        ReadOnly Property ClassesByType(featureType As esriFeatureType) As IEnumFeatureClass
        ReadOnly Property GeometryForJunctionEID(junctionEID As Integer) As IGeometry
    End Interface

    ''' <summary>
    ''' Declares no members in this stub, while the ArcObjects INetwork exposes element counts and
    ''' other network queries.
    ''' </summary>
    <ComImport(), Guid("2101F016-8F7A-5339-ACA6-EBD52FC55E38")>
    Public Interface INetwork
    End Interface

    <ComImport(), Guid("B5A7DEBC-410E-5CE6-941B-0F313DFE1C2F")>
    Public Interface IUtilityNetwork
        Inherits INetwork
    End Interface

    <ComImport(), Guid("FDBE7A99-53B9-5058-8E4F-CCB53E8E8E50")>
    Public Interface IUtilityNetwork2
        Inherits IUtilityNetwork
        Function GetFlowDirection(edgeEID As Integer) As esriFlowDirection
        Sub SetFlowDirection(edgeEID As Integer, flowDirection As esriFlowDirection)
    End Interface

    <ComImport(), Guid("DB5ECF7D-9A61-517D-93CF-F1465F74F4CB")>
    Public Interface INetElements
        Function GetEIDs(userClassID As Integer, userID As Integer, elementType As esriElementType) As IEnumNetEID
        Function GetEID(userClassID As Integer, userID As Integer, userSubID As Integer, elementType As esriElementType) As Integer
        Sub QueryIDs(eid As Integer, elementType As esriElementType, <Out()> ByRef userClassID As Integer, <Out()> ByRef userID As Integer, <Out()> ByRef userSubID As Integer)
        Function IsValidElement(eid As Integer, elementType As esriElementType) As Boolean
    End Interface

    <ComImport(), Guid("45DB3DF1-816B-5BE9-BDA0-3D5EC8C0612D")>
    Public Interface IEnumNetEID
        ReadOnly Property Count As Integer
        Function [Next]() As Integer
        Sub Reset()
    End Interface

    <ComImport(), Guid("4ECB5A27-D5A6-5B99-8CD7-EEA725E5D28B")>
    Public Interface IEnumNetEIDBuilder
        Property Network As INetwork
        Property ElementType As esriElementType
    End Interface

    ''' <summary>A list of EIDs that the caller fills (IEnumNetEIDBuilder) and reads (IEnumNetEID).</summary>
    <ComImport(), Guid("E6DFDF99-951B-5CFE-AA98-763701EFD122"), CoClass(GetType(EnumNetEIDArrayClass))>
    Public Interface EnumNetEIDArray
        Inherits IEnumNetEIDBuilder, IEnumNetEID
    End Interface

    <ComImport(), Guid("3F8443E3-4C24-53AC-BD12-654F52E8555B")>
    Public Interface INetworkFeature
        ReadOnly Property GeometricNetwork As IGeometricNetwork
    End Interface

    ''' <summary>
    ''' Declares no members in this stub; the ArcObjects IEdgeFeature gives the from and to junction
    ''' EIDs and features of the edge.
    ''' </summary>
    <ComImport(), Guid("CDEFE0E9-1A9A-5DA6-AF5D-06B6CCCC6FDE")>
    Public Interface IEdgeFeature
    End Interface

    <ComImport(), Guid("84178930-B5DF-5CDF-A1B6-DC2342F53BFB")>
    Public Interface ISimpleEdgeFeature
        ReadOnly Property EID As Integer
    End Interface

    <ComImport(), Guid("EA991864-68BA-5602-8D55-688024C8CA84")>
    Public Interface IComplexNetworkFeature
        Function FindEdgeEID(point As IPoint) As Integer
    End Interface

    ' ---- enums ----
    Public Enum esriFeatureType
        ''' <summary>
        ''' Lists only three feature types, with their ArcObjects values, leaving out the complex
        ''' network, annotation and dimension types the library defines.
        ''' </summary>
        esriFTSimple = 1
        esriFTSimpleJunction = 7
        esriFTSimpleEdge = 8
    End Enum

    Public Enum esriFieldType
        ''' <summary>
        ''' Lists only the first eight field types; the ArcObjects enum goes on with Blob, Raster,
        ''' GUID, GlobalID and XML.
        ''' </summary>
        esriFieldTypeSmallInteger = 0
        esriFieldTypeInteger = 1
        esriFieldTypeSingle = 2
        esriFieldTypeDouble = 3
        esriFieldTypeString = 4
        esriFieldTypeDate = 5
        esriFieldTypeOID = 6
        esriFieldTypeGeometry = 7
    End Enum

    Public Enum esriElementType
        esriETNone = 0
        esriETJunction = 1
        esriETEdge = 2
    End Enum

    Public Enum esriFlowDirection
        esriFDUninitialized = 0
        esriFDWithFlow = 1
        esriFDAgainstFlow = 2
        esriFDIndeterminate = 3
    End Enum

    Public Enum esriSpatialRelEnum
        ''' <summary>
        ''' Skips the relations from Intersects through Contains, which the ArcObjects enum numbers
        ''' between these two.
        ''' </summary>
        esriSpatialRelUndefined = 0
        esriSpatialRelRelation = 9
    End Enum

End Namespace
