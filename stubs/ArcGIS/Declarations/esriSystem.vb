' Stands in for ArcObjects: declarations of the ESRI.ArcGIS.esriSystem namespace that the plug-ins use.
' The objects behind them live in Model/ (UIDClass in Model/Framework.vb).
Namespace ESRI.ArcGIS.esriSystem

    ''' <summary>Unique identifier of a class: Value holds a ProgID or "{GUID}", SubType picks a sub-command.</summary>
    <ComImport(), Guid("4CB9DA00-7161-5320-B9F8-F4554ADD1415"), CoClass(GetType(UIDClass))>
    Public Interface UID
        Property Value As Object
        Property SubType As Integer
    End Interface

End Namespace
