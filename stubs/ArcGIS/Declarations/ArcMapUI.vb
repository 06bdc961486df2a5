' Stands in for ArcObjects: declarations of the ESRI.ArcGIS.ArcMapUI namespace that the plug-ins use.
' The document object (MxDocumentClass) lives in Model/Framework.vb.
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Framework

Namespace ESRI.ArcGIS.ArcMapUI

    <ComImport(), Guid("5BC0D82B-A1F8-5402-8C4E-9D88DE9E4C9B")>
    Public Interface IMxDocument
        ReadOnly Property FocusMap As IMap
        ReadOnly Property ActiveView As IActiveView
        ReadOnly Property PageLayout As IPageLayout
    End Interface

    Public Delegate Sub IDocumentEvents_NewDocumentEventHandler()
    Public Delegate Sub IDocumentEvents_OpenDocumentEventHandler()
    Public Delegate Sub IDocumentEvents_MapsChangedEventHandler()

    Public Interface IDocumentEvents_Event
        Event NewDocument As IDocumentEvents_NewDocumentEventHandler
        Event OpenDocument As IDocumentEvents_OpenDocumentEventHandler
        Event MapsChanged As IDocumentEvents_MapsChangedEventHandler
    End Interface

    ''' <summary>The ArcMap document: IMxDocument, IDocument (CommandBars) and the document events.</summary>
    <ComImport(), Guid("C24FDD1B-7530-51A5-AE65-4833DACA21D7"), CoClass(GetType(MxDocumentClass))>
    Public Interface MxDocument
        Inherits IMxDocument, IDocument, IDocumentEvents_Event
    End Interface

End Namespace
