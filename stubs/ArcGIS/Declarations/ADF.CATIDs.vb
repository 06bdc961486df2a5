' Stands in for ArcObjects: ESRI.ArcGIS.ADF.CATIDs, the component categories ArcMap finds commands and
' dockable windows in. COM registration cannot run here, so Register/Unregister keep the keys in a list.
Namespace ESRI.ArcGIS.ADF.CATIDs

    Public NotInheritable Class MxCommands
        Public Shared ReadOnly RegisteredKeys As New List(Of String)

        Public Shared Sub Register(regKey As String)
            If Not RegisteredKeys.Contains(regKey) Then RegisteredKeys.Add(regKey)
        End Sub

        Public Shared Sub Unregister(regKey As String)
            RegisteredKeys.Remove(regKey)
        End Sub
    End Class

    Public NotInheritable Class MxDockableWindows
        Public Shared ReadOnly RegisteredKeys As New List(Of String)

        Public Shared Sub Register(regKey As String)
            If Not RegisteredKeys.Contains(regKey) Then RegisteredKeys.Add(regKey)
        End Sub

        Public Shared Sub Unregister(regKey As String)
            RegisteredKeys.Remove(regKey)
        End Sub
    End Class

End Namespace
