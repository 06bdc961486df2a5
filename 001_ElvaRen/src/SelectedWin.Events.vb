Imports ESRI.ArcGIS.Framework
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.Carto

Partial Class SelectedWin

    ''' <summary>
    ''' Creates the five handler delegates and attaches them to the document, focus map and page
    ''' layout that OnCreate has stored. OnNewOpenDoc and OnMapsChanged attach the same delegates
    ''' again when those objects change.
    ''' </summary>
    Private Sub SetupEvents()
        dNewDocE = New IDocumentEvents_NewDocumentEventHandler(AddressOf OnNewOpenDoc)
        dOpenDocE = New IDocumentEvents_OpenDocumentEventHandler(AddressOf OnNewOpenDoc)
        dMapsChangedE = New IDocumentEvents_MapsChangedEventHandler(AddressOf OnMapsChanged)
        dSelChangedE = New IActiveViewEvents_SelectionChangedEventHandler(AddressOf OnSelectionChanged)
        dFocusMapChangedE = New IActiveViewEvents_FocusMapChangedEventHandler(AddressOf OnMapsChanged)

        Dim _docevents As IDocumentEvents_Event = CType(m_mxDocument, IDocumentEvents_Event)
        AddHandler _docevents.NewDocument, dNewDocE
        AddHandler _docevents.OpenDocument, dOpenDocE
        AddHandler _docevents.MapsChanged, dMapsChangedE

        Dim _mapevents As IActiveViewEvents_Event = CType(m_map, IActiveViewEvents_Event)
        AddHandler _mapevents.SelectionChanged, dSelChangedE

        Dim _layoutevents As IActiveViewEvents_Event = CType(m_pageLayout, IActiveViewEvents_Event)
        AddHandler _layoutevents.FocusMapChanged, dFocusMapChangedE
    End Sub

End Class
