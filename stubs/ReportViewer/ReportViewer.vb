' Stand-in for the Microsoft ReportViewer WinForms control (Microsoft.Reporting.WinForms), which is
' not available on this host. It renders no report: RefreshReport shows the rows of the first data
' source in a grid, with the columns the embedded .rdlc names in its DataSet fields.
Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports System.Xml.Linq

Namespace Microsoft.Reporting.WinForms

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)
    End Class

    Public Class LocalReport
        Private _resource As String
        Private _assembly As Assembly
        Private ReadOnly _sources As New ReportDataSourceCollection

        ''' <summary>
        ''' The report's manifest resource name, looked up in the assembly that sets it (as the
        ''' real control does).
        ''' </summary>
        Public Property ReportEmbeddedResource As String
            Get
                Return _resource
            End Get
            <MethodImpl(MethodImplOptions.NoInlining)>
            Set(ByVal value As String)
                _resource = value
                _assembly = Assembly.GetCallingAssembly()
            End Set
        End Property

        Public ReadOnly Property DataSources As ReportDataSourceCollection
            Get
                Return _sources
            End Get
        End Property

        ''' <summary>
        ''' The DataField names of the report's DataSet fields, in report order; empty when the
        ''' report cannot be found.
        ''' </summary>
        Friend Function FieldNames() As List(Of String)
            Dim _names As New List(Of String)
            If _resource Is Nothing OrElse _assembly Is Nothing Then Return _names
            Using _stream As Stream = _assembly.GetManifestResourceStream(_resource)
                If _stream Is Nothing Then Return _names
                Dim _doc As XDocument = XDocument.Load(_stream)
                For Each _fld As XElement In _doc.Descendants().Where(Function(x) x.Name.LocalName = "DataField")
                    _names.Add(_fld.Value)
                Next
            End Using
            Return _names
        End Function
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly _report As New LocalReport
        Private ReadOnly _grid As New DataGridView

        Public Sub New()
            _grid.Dock = DockStyle.Fill
            _grid.ReadOnly = True
            _grid.AllowUserToAddRows = False
            Me.Controls.Add(_grid)
        End Sub

        Public ReadOnly Property LocalReport As LocalReport
            Get
                Return _report
            End Get
        End Property

        Public Sub RefreshReport()
            _grid.DataSource = Nothing
            _grid.Columns.Clear()
            If _report.DataSources.Count = 0 Then Exit Sub
            Dim _fields As List(Of String) = _report.FieldNames()
            _grid.AutoGenerateColumns = (_fields.Count = 0)
            For Each _name As String In _fields
                Dim _col As New DataGridViewTextBoxColumn
                _col.Name = _name
                _col.HeaderText = _name
                _col.DataPropertyName = _name
                _grid.Columns.Add(_col)
            Next
            _grid.DataSource = _report.DataSources(0).Value
        End Sub
    End Class

End Namespace
