' Stands in for the ArcObjects editor (ESRI.ArcGIS.Editor): edit state and edit operations. StartOperation
' remembers the features of every feature class of the map; AbortOperation puts them back; StopOperation keeps
' the edits (with no operation open it does nothing).
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Editor
Imports ESRI.ArcGIS.Framework

Namespace ESRI.ArcGIS.StandIn

    Public Class Editor
        Implements IEditor, IExtension

        Private ReadOnly _map As MapClass

        Public Sub New(map As MapClass, editing As Boolean)
            _map = map
            State = If(editing, esriEditState.esriStateEditing, esriEditState.esriStateNotEditing)
        End Sub

        Public Property State As esriEditState
        Public ReadOnly Property OperationOpen As Boolean
        ''' <summary>The menu texts of the operations stopped so far, oldest first.</summary>
        Public ReadOnly Operations As New List(Of String)

        Public ReadOnly Property EditState As esriEditState Implements IEditor.EditState
            Get
                Return State
            End Get
        End Property

        Public Sub StartOperation() Implements IEditor.StartOperation
            If State <> esriEditState.esriStateEditing Then Throw New COMException("Not editing", -2147467259)
            If _OperationOpen Then Throw New COMException("An edit operation is already open", -2147467259)
            For Each l In _map.FeatureLayers
                l.Class.TakeSnapshot()
            Next
            _OperationOpen = True
        End Sub

        Public Sub StopOperation(menuText As String) Implements IEditor.StopOperation
            If Not _OperationOpen Then Return
            For Each l In _map.FeatureLayers
                l.Class.DropSnapshot()
            Next
            _OperationOpen = False
            Operations.Add(menuText)
        End Sub

        Public Sub AbortOperation() Implements IEditor.AbortOperation
            If Not _OperationOpen Then Return
            _OperationOpen = False
            For Each l In _map.FeatureLayers
                l.Class.RestoreSnapshot()
            Next
        End Sub
    End Class

End Namespace
