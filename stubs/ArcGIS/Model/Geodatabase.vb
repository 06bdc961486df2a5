' Stands in for ArcObjects geodatabase objects (ESRI.ArcGIS.Geodatabase): feature classes with fields, coded-value
' domains and subtypes; features with OIDs, values and shapes; query and spatial filters; selection sets and
' cursors. Everything is held in memory; MapFile.vb fills it from the map file.
'
' Where clauses: the subset the plug-ins write, i.e. comparisons  FIELD op value  (op one of = <> >= <= > <;
' value a 'quoted string' with '' for a quote, or a number) joined by AND / OR, with parentheses; "" means all rows.
Imports ESRI.ArcGIS.Carto
Imports System.Globalization
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.Geometry

Namespace ESRI.ArcGIS.Geodatabase

    ''' <summary>A query filter: a where clause.</summary>
    Public Class QueryFilterClass
        Implements QueryFilter

        Public Property WhereClause As String = "" Implements IQueryFilter.WhereClause
    End Class

    ''' <summary>A spatial filter: a where clause plus a geometry relation. The relation the plug-ins use,
    ''' esriSpatialRelRelation with "T**F*****", finds lines whose interior holds the point (not its ends).</summary>
    Public Class SpatialFilterClass
        Implements ISpatialFilter

        Public Property WhereClause As String = "" Implements IQueryFilter.WhereClause
        Public Property Geometry As IGeometry Implements ISpatialFilter.Geometry
        Public Property GeometryField As String = "SHAPE" Implements ISpatialFilter.GeometryField
        Public Property SpatialRel As esriSpatialRelEnum Implements ISpatialFilter.SpatialRel
        Public Property SpatialRelDescription As String = "" Implements ISpatialFilter.SpatialRelDescription
    End Class

End Namespace

Namespace ESRI.ArcGIS.StandIn

    ''' <summary>A field of a feature class.</summary>
    Public Class Field
        Implements IField

        Public Sub New(name As String, type As esriFieldType, Optional domain As IDomain = Nothing)
            Me.Name = name
            Me.Type = type
            Me.Domain = domain
        End Sub

        Public ReadOnly Property Name As String Implements IField.Name
        Public ReadOnly Property Type As esriFieldType Implements IField.Type
        Public ReadOnly Property Domain As IDomain Implements IField.Domain
    End Class

    ''' <summary>The fields of a feature class: OBJECTID, SHAPE, then the declared fields.</summary>
    Public Class Fields
        Implements IFields

        Public ReadOnly List As New List(Of Field)

        Public ReadOnly Property FieldCount As Integer Implements IFields.FieldCount
            Get
                Return List.Count
            End Get
        End Property

        Public ReadOnly Property Field(index As Integer) As IField Implements IFields.Field
            Get
                Return List(index)
            End Get
        End Property

        ''' <summary>Index of the field (names compare without case), or -1.</summary>
        Public Function FindField(name As String) As Integer Implements IFields.FindField
            If name Is Nothing Then Return -1
            Return List.FindIndex(Function(f) String.Equals(f.Name, name.Trim(), StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

    ''' <summary>A coded-value domain: codes with descriptions.</summary>
    Public Class CodedValueDomain
        Implements ICodedValueDomain

        Public Sub New(name As String, type As esriFieldType)
            Me.DomainName = name
            Me.FieldType = type
        End Sub

        Public ReadOnly Property DomainName As String
        Public ReadOnly Property FieldType As esriFieldType
        Public ReadOnly Codes As New List(Of KeyValuePair(Of Object, String))

        Public ReadOnly Property CodeCount As Integer Implements ICodedValueDomain.CodeCount
            Get
                Return Codes.Count
            End Get
        End Property

        Public ReadOnly Property Value(index As Integer) As Object Implements ICodedValueDomain.Value
            Get
                Return Codes(index).Key
            End Get
        End Property

        Public ReadOnly Property Name(index As Integer) As String Implements ICodedValueDomain.Name
            Get
                Return Codes(index).Value
            End Get
        End Property
    End Class

    ''' <summary>Subtype codes and names, read once through.</summary>
    Public Class EnumSubtype
        Implements IEnumSubtype

        Private ReadOnly _items As List(Of KeyValuePair(Of Integer, String))
        Private _pos As Integer

        Public Sub New(items As IEnumerable(Of KeyValuePair(Of Integer, String)))
            _items = items.ToList()
        End Sub

        Public Function [Next](<Out()> ByRef subtypeCode As Integer) As String Implements IEnumSubtype.Next
            If _pos >= _items.Count Then
                subtypeCode = 0
                Return Nothing
            End If
            subtypeCode = _items(_pos).Key
            _pos += 1
            Return _items(_pos - 1).Value
        End Function

        Public Sub Reset() Implements IEnumSubtype.Reset
            _pos = 0
        End Sub
    End Class

    ''' <summary>A feature class (also the layer's display table). Its features are kept in OID order.</summary>
    Public Class FeatureClass
        Implements IFeatureClass, ITable, ISubtypes

        Public Const OIDField As String = "OBJECTID"
        Public Const ShapeField As String = "SHAPE"

        Private ReadOnly _features As New SortedDictionary(Of Integer, Feature)
        Private _snapshot As List(Of Feature)
        Private _snapshotEdited As List(Of Integer)

        Public Sub New(name As String, id As Integer, shapeType As esriGeometryType, featureType As esriFeatureType)
            Me.Name = name
            Me.FeatureClassID = id
            Me.ShapeType = shapeType
            Me.FeatureType = featureType
            FieldList.List.Add(New Field(OIDField, esriFieldType.esriFieldTypeOID))
            FieldList.List.Add(New Field(ShapeField, esriFieldType.esriFieldTypeGeometry))
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly FieldList As New Fields
        ''' <summary>True for the junction layer(s) holding the network's sources.</summary>
        Public Property IsSource As Boolean
        ''' <summary>The geometric network this class belongs to (set by NetworkBuilder), or Nothing.</summary>
        Public Property GeometricNetwork As IGeometricNetwork
        Public Property SubtypeField As String = ""
        Public ReadOnly SubtypeList As New List(Of KeyValuePair(Of Integer, String))
        ''' <summary>OIDs of the features stored, split or created since the map was loaded.</summary>
        Public ReadOnly EditedOIDs As New SortedSet(Of Integer)

        ''' <summary>Raised after a feature is stored or split (feature = the stored one), or after an
        ''' aborted edit operation restored the class (feature = Nothing).</summary>
        Public Event Edited(sender As FeatureClass, feature As Feature)

        Public ReadOnly Property FeatureClassID As Integer Implements IFeatureClass.FeatureClassID
        Public ReadOnly Property FeatureType As esriFeatureType Implements IFeatureClass.FeatureType
        Public ReadOnly Property ShapeType As esriGeometryType Implements IFeatureClass.ShapeType

        Public ReadOnly Property ObjectClassID As Integer Implements IObjectClass.ObjectClassID
            Get
                Return FeatureClassID
            End Get
        End Property

        Public ReadOnly Property AliasName As String Implements IObjectClass.AliasName
            Get
                ' The alias is always the class name here, whereas a geodatabase class can carry
                ' an alias different from its name.
                Return Name
            End Get
        End Property

        Public ReadOnly Property Fields As IFields Implements IClass.Fields
            Get
                Return FieldList
            End Get
        End Property

        Public Function FindField(name As String) As Integer Implements IClass.FindField
            Return FieldList.FindField(name)
        End Function

        Public ReadOnly Property OIDFieldName As String Implements IClass.OIDFieldName
            Get
                Return OIDField
            End Get
        End Property

        ''' <summary>The features in OID order.</summary>
        Public ReadOnly Property Features As ICollection(Of Feature)
            Get
                Return _features.Values
            End Get
        End Property

        Public Function GetFeature(oid As Integer) As Feature
            Dim f As Feature = Nothing
            _features.TryGetValue(oid, f)
            Return f
        End Function

        ''' <summary>Adds a feature with the given OID (0 = the next free OID); values start as DBNull.</summary>
        Public Function CreateFeature(Optional oid As Integer = 0) As Feature
            If oid <= 0 Then oid = If(_features.Count = 0, 1, _features.Keys.Max() + 1)
            If _features.ContainsKey(oid) Then Throw New ArgumentException("Duplicate OID " & oid & " in " & Name)
            Dim f As Feature
            Select Case FeatureType
                Case esriFeatureType.esriFTSimpleJunction : f = New JunctionFeature(Me, oid)
                Case esriFeatureType.esriFTSimpleEdge : f = New EdgeFeature(Me, oid)
                Case Else : f = New Feature(Me, oid)
            End Select
            _features.Add(oid, f)
            Return f
        End Function

        ''' <summary>
        ''' recycling is ignored, so each feature the cursor returns is the class's own stored
        ''' object and stays valid. In ArcObjects, a recycling cursor reuses one row object across
        ''' NextFeature calls.
        ''' </summary>
        Public Function Search(filter As IQueryFilter, recycling As Boolean) As IFeatureCursor Implements IFeatureClass.Search
            Return New FeatureCursor(Query(filter))
        End Function

        ''' <summary>The features that pass the filter (Nothing = all), in OID order.</summary>
        Public Function Query(filter As IQueryFilter) As List(Of Feature)
            Dim result = _features.Values.ToList()
            If filter Is Nothing Then Return result
            Dim where = WhereClause.Parse(filter.WhereClause, Me)
            result = result.Where(Function(f) where(f)).ToList()
            Dim sf = TryCast(filter, ISpatialFilter)
            If sf IsNot Nothing AndAlso sf.Geometry IsNot Nothing Then
                result = result.Where(Function(f) SpatialMatch(f, sf)).ToList()
            End If
            Return result
        End Function

        Private Shared Function SpatialMatch(f As Feature, sf As ISpatialFilter) As Boolean
            Dim pt = TryCast(sf.Geometry, IPoint)
            Dim line = TryCast(f.Shape, PolylineClass)
            If sf.SpatialRel = esriSpatialRelEnum.esriSpatialRelRelation AndAlso sf.SpatialRelDescription = "T**F*****" Then
                ' interior of the feature meets the point; its boundary (the line's ends) does not
                Return pt IsNot Nothing AndAlso line IsNot Nothing AndAlso GeometryUtil.InInterior(line, pt)
            End If
            ' Every other relation or relation string throws here, and GeometryField is never
            ' read; ArcObjects evaluates the full set of spatial relations against the named
            ' geometry field.
            Throw New NotSupportedException("Spatial relation " & sf.SpatialRel.ToString() & " '" & sf.SpatialRelDescription & "'")
        End Function

        ' ---- subtypes ----
        Public ReadOnly Property HasSubtype As Boolean Implements ISubtypes.HasSubtype
            Get
                Return SubtypeField <> ""
            End Get
        End Property

        Public ReadOnly Property SubtypeFieldName As String Implements ISubtypes.SubtypeFieldName
            Get
                Return SubtypeField
            End Get
        End Property

        Public ReadOnly Property Subtypes As IEnumSubtype Implements ISubtypes.Subtypes
            Get
                Return New EnumSubtype(SubtypeList)
            End Get
        End Property

        ' ---- editing ----
        Friend Sub OnStored(f As Feature)
            EditedOIDs.Add(f.OID)
            RaiseEvent Edited(Me, f)
        End Sub

        ''' <summary>Remembers every feature (values and shapes) so an aborted operation can restore them.</summary>
        Public Sub TakeSnapshot()
            _snapshot = _features.Values.Select(Function(f) f.Copy()).ToList()
            _snapshotEdited = EditedOIDs.ToList()
        End Sub

        Public Sub DropSnapshot()
            _snapshot = Nothing
        End Sub

        ''' <summary>Puts back the features as TakeSnapshot saw them.</summary>
        Public Sub RestoreSnapshot()
            If _snapshot Is Nothing Then Return
            Dim keep = _snapshot
            _snapshot = Nothing
            For Each oid In _features.Keys.ToList()
                If Not keep.Any(Function(f) f.OID = oid) Then _features.Remove(oid)
            Next
            For Each saved In keep
                Dim f = GetFeature(saved.OID)
                If f Is Nothing Then
                    f = CreateFeature(saved.OID)
                End If
                f.CopyFrom(saved)
            Next
            EditedOIDs.Clear()
            EditedOIDs.UnionWith(_snapshotEdited)
            RaiseEvent Edited(Me, Nothing)
        End Sub

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>A feature: OID, shape and attribute values (DBNull where empty).</summary>
    Public Class Feature
        Implements IFeature, IFeatureEdit

        Private ReadOnly _values As New Dictionary(Of Integer, Object)

        Public Sub New(owner As FeatureClass, oid As Integer)
            Me.Owner = owner
            Me.OID = oid
        End Sub

        Public ReadOnly Property Owner As FeatureClass
        Public ReadOnly Property OID As Integer Implements IRow.OID
        Public Property Shape As IGeometry Implements IFeature.Shape

        Public ReadOnly Property [Class] As IObjectClass Implements IObject.Class
            Get
                Return Owner
            End Get
        End Property

        Public ReadOnly Property Fields As IFields Implements IRowBuffer.Fields
            Get
                Return Owner.Fields
            End Get
        End Property

        Public ReadOnly Property Value(index As Integer) As Object Implements IRowBuffer.Value
            Get
                If index = 0 Then Return OID
                If index = 1 Then Return Shape
                If index < 0 OrElse index >= Owner.FieldList.FieldCount Then Throw New ArgumentOutOfRangeException(NameOf(index))
                Dim v As Object = Nothing
                If _values.TryGetValue(index, v) AndAlso v IsNot Nothing Then Return v
                Return DBNull.Value
            End Get
        End Property

        ''' <summary>Sets an attribute by field index (Nothing or DBNull empties it).</summary>
        Public Sub SetValue(index As Integer, v As Object)
            If index < 2 OrElse index >= Owner.FieldList.FieldCount Then Throw New ArgumentOutOfRangeException(NameOf(index))
            If v Is Nothing OrElse TypeOf v Is DBNull Then _values.Remove(index) Else _values(index) = v
        End Sub

        ''' <summary>The value of the named field (DBNull when empty or unknown).</summary>
        Public Function GetValue(fieldName As String) As Object
            Dim i = Owner.FindField(fieldName)
            Return If(i < 0, DBNull.Value, Value(i))
        End Function

        Public ReadOnly Property ShapeCopy As IGeometry Implements IFeature.ShapeCopy
            Get
                Return GeometryUtil.Copy(Shape)
            End Get
        End Property

        Public Sub Store() Implements IRow.Store
            ' Values and shapes already live in the class's own feature as soon as they are set,
            ' so Store only marks the OID as edited and raises Edited. In ArcObjects, changes made
            ' to a row reach the table only when Store is called.
            Owner.OnStored(Me)
        End Sub

        ''' <summary>Splits a line feature at a point in its interior: this feature keeps the part before the
        ''' point, a new feature with the same values gets the part after it. Throws when the point is not inside
        ''' the line.</summary>
        Public Sub Split(splitter As IGeometry) Implements IFeatureEdit.Split
            Dim line = TryCast(Shape, PolylineClass)
            Dim pt = TryCast(splitter, IPoint)
            If line Is Nothing OrElse pt Is Nothing Then Throw New ArgumentException("Split needs a line feature and a point")
            Dim before As PolylineClass = Nothing, after As PolylineClass = Nothing
            If Not GeometryUtil.SplitAt(line, pt, before, after) Then Throw New COMException("The point does not lie inside the line", -2147467259)
            Dim other = Owner.CreateFeature()
            For Each kv In _values
                other._values(kv.Key) = kv.Value
            Next
            Shape = before
            other.Shape = after
            Owner.OnStored(Me)
            Owner.OnStored(other)
        End Sub

        Friend Function Copy() As Feature
            Dim c As New Feature(Owner, OID)
            c.CopyFrom(Me)
            Return c
        End Function

        Friend Sub CopyFrom(other As Feature)
            _values.Clear()
            For Each kv In other._values
                _values(kv.Key) = kv.Value
            Next
            Shape = GeometryUtil.Copy(other.Shape)
        End Sub

        Public Overrides Function ToString() As String
            Return Owner.Name & ":" & OID
        End Function
    End Class

    ''' <summary>A feature of a junction layer of the geometric network.</summary>
    Public Class JunctionFeature
        Inherits Feature
        Implements INetworkFeature

        Public Sub New(owner As FeatureClass, oid As Integer)
            MyBase.New(owner, oid)
        End Sub

        Public ReadOnly Property GeometricNetwork As IGeometricNetwork Implements INetworkFeature.GeometricNetwork
            Get
                Return Owner.GeometricNetwork
            End Get
        End Property
    End Class

    ''' <summary>A feature of an edge (line) layer of the geometric network: one simple edge.</summary>
    Public Class EdgeFeature
        Inherits Feature
        Implements INetworkFeature, IEdgeFeature, ISimpleEdgeFeature

        Public Sub New(owner As FeatureClass, oid As Integer)
            MyBase.New(owner, oid)
        End Sub

        Public ReadOnly Property GeometricNetwork As IGeometricNetwork Implements INetworkFeature.GeometricNetwork
            Get
                Return Owner.GeometricNetwork
            End Get
        End Property

        ''' <summary>The edge's EID in the logical network (-1 when the class is in no network).</summary>
        Public ReadOnly Property EID As Integer Implements ISimpleEdgeFeature.EID
            Get
                If Owner.GeometricNetwork Is Nothing Then Return -1
                Dim ne = DirectCast(Owner.GeometricNetwork.Network, INetElements)
                Return ne.GetEID(Owner.FeatureClassID, OID, 0, esriElementType.esriETEdge)
            End Get
        End Property
    End Class

    ''' <summary>A cursor over a fixed list of features (ICursor and IFeatureCursor are the same object).</summary>
    Public Class FeatureCursor
        Implements IFeatureCursor, ICursor

        Private ReadOnly _rows As List(Of Feature)
        Private _pos As Integer

        Public Sub New(rows As IEnumerable(Of Feature))
            _rows = rows.ToList()
        End Sub

        Public Function NextFeature() As IFeature Implements IFeatureCursor.NextFeature
            If _pos >= _rows.Count Then Return Nothing
            _pos += 1
            Return _rows(_pos - 1)
        End Function

        Public Function NextRow() As IRow Implements ICursor.NextRow
            Return NextFeature()
        End Function
    End Class

    ''' <summary>OIDs read once through; -1 at the end.</summary>
    Public Class EnumIDs
        Implements IEnumIDs

        Private ReadOnly _ids As List(Of Integer)
        Private _pos As Integer

        Public Sub New(ids As IEnumerable(Of Integer))
            _ids = ids.ToList()
        End Sub

        Public Function [Next]() As Integer Implements IEnumIDs.Next
            If _pos >= _ids.Count Then Return -1
            _pos += 1
            Return _ids(_pos - 1)
        End Function

        Public Sub Reset() Implements IEnumIDs.Reset
            _pos = 0
        End Sub
    End Class

    ''' <summary>The selected OIDs of a layer, as they are when the set is taken.</summary>
    Public Class SelectionSet
        Implements ISelectionSet

        Private ReadOnly _class As FeatureClass
        Private ReadOnly _oids As List(Of Integer)

        Public Sub New(fc As FeatureClass, oids As IEnumerable(Of Integer))
            _class = fc
            _oids = oids.ToList()
        End Sub

        Public ReadOnly Property Count As Integer Implements ISelectionSet.Count
            Get
                Return _oids.Count
            End Get
        End Property

        Public ReadOnly Property IDs As IEnumIDs Implements ISelectionSet.IDs
            Get
                Return New EnumIDs(_oids)
            End Get
        End Property

        ''' <summary>A cursor over the selected features that pass the filter (Nothing = all).</summary>
        Public Sub Search(filter As IQueryFilter, recycling As Boolean, <Out()> ByRef cursor As ICursor) Implements ISelectionSet.Search
            ' recycling is ignored, and the cursor hands out the class's own feature objects, so
            ' changes made through them act on the class at once without a separate fetch.
            Dim rows = _oids.Select(Function(o) _class.GetFeature(o)).Where(Function(f) f IsNot Nothing)
            If filter IsNot Nothing Then
                Dim pass = New HashSet(Of Feature)(_class.Query(filter))
                rows = rows.Where(Function(f) pass.Contains(f))
            End If
            cursor = New FeatureCursor(rows)
        End Sub
    End Class

    ''' <summary>Features read once through (the map's selection); Nothing at the end.</summary>
    Public Class EnumFeature
        Implements IEnumFeature, Carto.ISelection

        Private ReadOnly _items As List(Of Feature)
        Private _pos As Integer

        Public Sub New(items As IEnumerable(Of Feature))
            _items = items.ToList()
        End Sub

        Public Function [Next]() As IFeature Implements IEnumFeature.Next
            If _pos >= _items.Count Then Return Nothing
            _pos += 1
            Return _items(_pos - 1)
        End Function

        Public Sub Reset() Implements IEnumFeature.Reset
            _pos = 0
        End Sub
    End Class

    ''' <summary>Feature classes read once through; Nothing at the end.</summary>
    Public Class EnumFeatureClass
        Implements IEnumFeatureClass

        Private ReadOnly _items As List(Of IFeatureClass)
        Private _pos As Integer

        Public Sub New(items As IEnumerable(Of IFeatureClass))
            _items = items.ToList()
        End Sub

        Public Function [Next]() As IFeatureClass Implements IEnumFeatureClass.Next
            If _pos >= _items.Count Then Return Nothing
            _pos += 1
            Return _items(_pos - 1)
        End Function

        Public Sub Reset() Implements IEnumFeatureClass.Reset
            _pos = 0
        End Sub
    End Class

    ''' <summary>Parses a where clause into a test on features (grammar at the top of this file).</summary>
    Public NotInheritable Class WhereClause
        Private ReadOnly _tokens As New List(Of String)
        Private _pos As Integer
        Private ReadOnly _class As FeatureClass

        Private Sub New(text As String, fc As FeatureClass)
            _class = fc
            Dim i = 0
            While i < text.Length
                Dim c = text(i)
                If Char.IsWhiteSpace(c) Then
                    i += 1
                ElseIf c = "'"c Then
                    Dim sb As New Text.StringBuilder("'")
                    i += 1
                    Do
                        If i >= text.Length Then Throw New FormatException("Unclosed string in where clause: " & text)
                        If text(i) = "'"c Then
                            If i + 1 < text.Length AndAlso text(i + 1) = "'"c Then
                                sb.Append("'"c) : i += 2
                            Else
                                i += 1 : Exit Do
                            End If
                        Else
                            sb.Append(text(i)) : i += 1
                        End If
                    Loop
                    _tokens.Add(sb.ToString())
                ElseIf "()".IndexOf(c) >= 0 Then
                    _tokens.Add(c) : i += 1
                ElseIf "=<>!".IndexOf(c) >= 0 Then
                    Dim op As String = c
                    If i + 1 < text.Length AndAlso "=>".IndexOf(text(i + 1)) >= 0 Then op &= text(i + 1)
                    _tokens.Add(op) : i += op.Length
                Else
                    Dim start = i
                    While i < text.Length AndAlso Not Char.IsWhiteSpace(text(i)) AndAlso "()=<>!'".IndexOf(text(i)) < 0
                        i += 1
                    End While
                    _tokens.Add(text.Substring(start, i - start))
                End If
            End While
        End Sub

        ''' <summary>The test for a where clause on the class's fields ("" or Nothing passes every feature).</summary>
        Public Shared Function Parse(text As String, fc As FeatureClass) As Func(Of Feature, Boolean)
            If String.IsNullOrWhiteSpace(text) Then Return Function(f) True
            Dim p As New WhereClause(text, fc)
            Dim test = p.ParseOr()
            If p._pos <> p._tokens.Count Then Throw New FormatException("Cannot read where clause: " & text)
            Return test
        End Function

        Private Function Peek() As String
            Return If(_pos < _tokens.Count, _tokens(_pos), Nothing)
        End Function

        Private Function Take() As String
            If _pos >= _tokens.Count Then Throw New FormatException("Where clause ends early")
            _pos += 1
            Return _tokens(_pos - 1)
        End Function

        Private Function ParseOr() As Func(Of Feature, Boolean)
            Dim left = ParseAnd()
            While String.Equals(Peek(), "OR", StringComparison.OrdinalIgnoreCase)
                Take()
                Dim a = left, b = ParseAnd()
                left = Function(f) a(f) OrElse b(f)
            End While
            Return left
        End Function

        Private Function ParseAnd() As Func(Of Feature, Boolean)
            Dim left = ParseTerm()
            While String.Equals(Peek(), "AND", StringComparison.OrdinalIgnoreCase)
                Take()
                Dim a = left, b = ParseTerm()
                left = Function(f) a(f) AndAlso b(f)
            End While
            Return left
        End Function

        Private Function ParseTerm() As Func(Of Feature, Boolean)
            If Peek() = "(" Then
                Take()
                Dim inner = ParseOr()
                If Take() <> ")" Then Throw New FormatException("Missing ) in where clause")
                Return inner
            End If
            Dim fieldName = Take()
            Dim index = _class.FindField(fieldName)
            If index < 0 Then Throw New COMException("Field not found: " & fieldName, -2147220985)
            Dim op = Take()
            Dim literal = Take()
            If op = "!=" Then op = "<>"
            If Not {"=", "<>", ">", "<", ">=", "<="}.Contains(op) Then Throw New FormatException("Unknown operator " & op)
            Dim quoted = literal.StartsWith("'")
            Dim text = If(quoted, literal.Substring(1), literal)
            Dim number As Double
            If Not quoted AndAlso Not Double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, number) Then
                Throw New FormatException("Cannot read value " & literal)
            End If
            Return Function(f)
                       Dim v = f.Value(index)
                       If v Is Nothing OrElse TypeOf v Is DBNull Then Return False
                       Dim cmp As Integer
                       If quoted Then
                           cmp = String.CompareOrdinal(Convert.ToString(v, CultureInfo.InvariantCulture), text)
                       Else
                           Dim d As Double
                           If Not Double.TryParse(Convert.ToString(v, CultureInfo.InvariantCulture), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return False
                           cmp = d.CompareTo(number)
                       End If
                       Select Case op
                           Case "=" : Return cmp = 0
                           Case "<>" : Return cmp <> 0
                           Case ">" : Return cmp > 0
                           Case "<" : Return cmp < 0
                           Case ">=" : Return cmp >= 0
                           Case Else : Return cmp <= 0
                       End Select
                   End Function
        End Function
    End Class

End Namespace
