' Stands in for the ArcObjects editor (ESRI.ArcGIS.Editor): edit state and edit operations. StartOperation
' opens an operation; StopOperation keeps the edits and records the operation (with none open it does nothing).
Imports ESRI.ArcGIS.Editor
Imports ESRI.ArcGIS.Framework

Namespace ESRI.ArcGIS.StandIn

    Public Class Editor
        Implements IEditor, IExtension

        Public Sub New(editing As Boolean)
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
            _OperationOpen = True
        End Sub

        Public Sub StopOperation(menuText As String) Implements IEditor.StopOperation
            If Not _OperationOpen Then Return
            _OperationOpen = False
            Operations.Add(menuText)
        End Sub
    End Class

End Namespace
