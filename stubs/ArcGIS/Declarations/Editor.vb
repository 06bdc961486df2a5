' Stands in for ArcObjects: declarations of the ESRI.ArcGIS.Editor namespace that the plug-ins use.
' The editor object lives in Model/Editor.vb.
Namespace ESRI.ArcGIS.Editor

    <ComImport(), Guid("F7FB5EF2-5A49-5019-B525-831262E44C40")>
    Public Interface IEditor
        ReadOnly Property EditState As esriEditState
        Sub StartOperation()
        Sub StopOperation(menuText As String)
        Sub AbortOperation()
    End Interface

    Public Enum esriEditState
        esriStateNotEditing = 0
        esriStateEditing = 1
        esriStateEditingUnfocused = 2
    End Enum

End Namespace
