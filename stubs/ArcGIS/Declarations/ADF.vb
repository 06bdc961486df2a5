' Stands in for ArcObjects: the ESRI.ArcGIS.ADF namespace. The plug-ins only import it; nothing in it is used.
Namespace ESRI.ArcGIS.ADF

    ''' <summary>Holds the namespace in the assembly's metadata.</summary>
    Friend NotInheritable Class NamespaceMarker
    End Class

End Namespace
