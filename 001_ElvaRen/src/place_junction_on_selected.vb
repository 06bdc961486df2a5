' Adds a toolbar command that puts junction flags on the selected features of map layers whose
' feature class is a simple-junction class of the utility network extension's current geometric
' network. OnCreate finds the extension in the hosting application and builds one green diamond
' marker. OnClick walks the focus map's layers and matches each simple-junction layer against the
' network's simple-junction classes. It hands each match to CreateFlagsFromSelected, which turns
' selected object IDs into network element IDs and adds one flag per element. OnCreate must run
' before OnClick, because both the extension and the symbol are read from fields it fills.
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Framework
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.esriSystem
Imports ESRI.ArcGIS.Display
Imports ESRI.ArcGIS.Geometry
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.NetworkAnalysis
Imports ESRI.ArcGIS.EditorExt
Imports ESRI.ArcGIS.ADF.BaseClasses
Imports ESRI.ArcGIS.ADF.CATIDs


''' <summary>
''' Summary description for place_junction_on_selected.
''' </summary>
<ComClass(place_junction_on_selected.ClassId, place_junction_on_selected.InterfaceId, place_junction_on_selected.EventsId)>
Public Class place_junction_on_selected
    Inherits BaseCommand

    '   +++Global Variables (m_, g_, s_, c_)

    Private m_pApplication As IApplication
    ''' <summary>
    ''' Utility network extension found in OnCreate; it is cast to its flag and analysis interfaces
    ''' wherever flags or the current network are needed.
    ''' </summary>
    Private m_pUtilityNetworkAnalysisExt As IUtilityNetworkAnalysisExt
    ''' <summary>
    ''' Current geometric network, taken again at every OnClick so CreateFlagsFromSelected resolves
    ''' element IDs against the network active at click time.
    ''' </summary>
    Private m_pGeometricNetwork As IGeometricNetwork
    ''' <summary>
    ''' Marker shared by every flag this command adds.
    ''' </summary>
    Private m_pFlagSymbol As ISimpleMarkerSymbol

#Region "COM GUIDs"
    Public Const ClassId As String = "F163DA1E-982C-42A4-828A-8B1F932BB7BD"
    Public Const InterfaceId As String = "84344676-1452-4011-B2FA-A6D912BEB0AF"
    Public Const EventsId As String = "EA6FC7BC-1F39-4FE9-9CBD-575CE02B1954"
#End Region

#Region "COM Registration Function(s)"
    ''' <summary>
    ''' Registers the class in the ArcMap commands component category so it can be placed on
    ''' toolbars; Unreg removes it from that category.
    ''' </summary>
    <ComRegisterFunction()>
    Public Shared Sub Reg(ByVal regKey As String)
        MxCommands.Register(regKey)
    End Sub

    <ComUnregisterFunction()>
    Public Shared Sub Unreg(ByVal regKey As String)
        MxCommands.Unregister(regKey)
    End Sub
#End Region

    Public Sub New()
        MyBase.m_caption = "Place Flags on selected junction and run upstream"
        MyBase.m_category = "Star Custom Commands"
        MyBase.m_message = "Places junction flags on selected junction and runs next upstream"
        MyBase.m_toolTip = "Places junction flags on selected junction and runs next upstream device"
        MyBase.m_name = "Flags on junctions"

        ' The bitmap comes from an embedded resource, so this manifest name must match the
        ' assembly's root namespace and the file name, or construction fails.
        MyBase.m_bitmap = New Bitmap(GetType(place_junction_on_selected).Assembly.GetManifestResourceStream("ElvaRen.FLAG2.BMP"))
    End Sub


    Public Overrides Sub OnCreate(ByVal hook As Object)
        Dim pUID As New UID
        ' The hook must be the ArcMap application; the implicit conversion to IApplication throws
        ' at runtime for any other object.
        m_pApplication = hook

        pUID.Value = "esriEditorExt.UtilityNetworkAnalysisExt"
        ' OnClick needs this lookup to succeed, because it reads flag counts from the result
        ' without checking it for Nothing.
        m_pUtilityNetworkAnalysisExt = m_pApplication.FindExtensionByCLSID(pUID)

        ' Pure green (0, 255, 0); with Outline off, the diamond is drawn as a solid 15-point
        ' marker.
        Dim pColor As IRgbColor = New RgbColor
        pColor.Red = 0
        pColor.Green = 255
        pColor.Blue = 0

        Dim pSymbol As New SimpleMarkerSymbol
        pSymbol.Color = pColor
        pSymbol.Style = esriSimpleMarkerStyle.esriSMSDiamond
        pSymbol.Outline = False
        pSymbol.Size = 15

        m_pFlagSymbol = pSymbol
        ' Directory of this assembly, stored with a trailing backslash so a file name can be
        ' appended directly.
        APPLICATION_DIR = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\"
    End Sub

    Public Overrides Sub OnClick()

        ' Get the reference to m document and the active view
        Dim pMxDocument As IMxDocument
        ' The focus map also serves as the active view, which is used only for the final repaint.
        pMxDocument = m_pApplication.Document
        Dim pMap As IMap
        pMap = pMxDocument.FocusMap
        Dim pActiveView As IActiveView
        pActiveView = pMap

        Dim pNetworkAnalysisExtFlags As INetworkAnalysisExtFlags
        pNetworkAnalysisExtFlags = m_pUtilityNetworkAnalysisExt


        Dim lFlagCount As Long
        Dim lNewFlagCount As Long
        ' Flag count before any flags are added; it is compared with the count after the layer
        ' loop to decide whether a repaint is needed.
        lFlagCount = pNetworkAnalysisExtFlags.JunctionFlagCount

        Dim pNetAnalysisExt As INetworkAnalysisExt
        pNetAnalysisExt = m_pUtilityNetworkAnalysisExt
        m_pGeometricNetwork = pNetAnalysisExt.CurrentNetwork
        Dim pFeatureClass As IFeatureClass
        Dim pEnumFeatureClass As IEnumFeatureClass 'enumerator for layers involved in analysis
        ' Without a current network there are no element IDs to resolve, so the command stops with
        ' a message.
        If m_pGeometricNetwork Is Nothing Then
            MsgBox("There is no current geometric network.")
            Exit Sub
        End If
        ' Only simple-junction classes of the network are candidates, so edges and complex
        ' junctions never get flags here.
        pEnumFeatureClass = m_pGeometricNetwork.ClassesByType(ESRI.ArcGIS.Geodatabase.esriFeatureType.esriFTSimpleJunction)

        Dim pLayer As ILayer
        Dim pFeatureLayer As IFeatureLayer
        Dim lindex As Long
        'loop layers  
        For lindex = 0 To pMap.LayerCount - 1
            pLayer = pMap.Layer(lindex)
            If TypeOf pLayer Is IFeatureLayer Then 'must be a feature layer
                pFeatureLayer = pLayer
                If Not pFeatureLayer.FeatureClass Is Nothing Then 'must have a feature class
                    If pFeatureLayer.FeatureClass.FeatureType = ESRI.ArcGIS.Geodatabase.esriFeatureType.esriFTSimpleJunction Then
                        'found a junction layer, check if is involved in an analysis
                        pEnumFeatureClass.Reset()
                        pFeatureClass = pEnumFeatureClass.Next
                        Do Until pFeatureClass Is Nothing
                            ' Classes are compared by object identity, not by name.
                            If pFeatureClass Is pFeatureLayer.FeatureClass Then
                                CreateFlagsFromSelected(pFeatureLayer)
                                Exit Do
                            End If
                            pFeatureClass = pEnumFeatureClass.Next
                        Loop

                    End If
                End If
            End If
        Next
        lNewFlagCount = pNetworkAnalysisExtFlags.JunctionFlagCount

        ' Skips the repaint when no flag was added, for example when nothing is selected in any
        ' network junction layer.
        If lFlagCount = lNewFlagCount Then
            Exit Sub
        End If

        ' Only the foreground phase is refreshed, over the whole view, because no data object or
        ' envelope is given.
        pActiveView.PartialRefresh(esriViewDrawPhase.esriViewForeground, Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Always enabled, even with no current network; OnClick reports that case itself.
    ''' </summary>
    Public Overrides ReadOnly Property Enabled() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' For each selected feature in the layer, looks up its junction element IDs in the logical
    ''' network and adds one flag per element, placed at the junction's network geometry.
    ''' </summary>
    Private Sub CreateFlagsFromSelected(pFeatureLayer As IFeatureLayer)
        Dim pNetworkAnalysisExtFlags As INetworkAnalysisExtFlags
        pNetworkAnalysisExtFlags = m_pUtilityNetworkAnalysisExt
        ''determine the selected features to create flags for
        Dim pNetElements As INetElements
        pNetElements = m_pGeometricNetwork.Network
        Dim lFeatureClassID As Long
        lFeatureClassID = pFeatureLayer.FeatureClass.FeatureClassID
        Dim pFeatureSelection As IFeatureSelection
        pFeatureSelection = pFeatureLayer
        Dim pEnumIDs As IEnumIDs
        ' Selected object IDs; Next returns -1 once the enumerator is exhausted, which ends the
        ' loop below.
        pEnumIDs = pFeatureSelection.SelectionSet.IDs
        pEnumIDs.Reset()
        Dim lFID As Long
        lFID = pEnumIDs.Next
        'loop over selected features
        Do Until lFID < 0
            'get the eids for the selected junctions
            Dim pEnumNetEID As IEnumNetEID
            pEnumNetEID = pNetElements.GetEIDs(lFeatureClassID, lFID, esriElementType.esriETJunction)
            If pEnumNetEID Is Nothing = False Then
                Dim lEID As Long
                Dim lFCID As Long
                Dim lFeatureID As Long
                Dim lSubID As Long
                pEnumNetEID.Reset()
                Dim lCount As Long
                lCount = pEnumNetEID.Count
                Dim lIndex As Long
                Dim pJunctionFlagDisplay As IFlagDisplay
                ' The loop is driven by Count rather than by a sentinel from Next, so exactly
                ' lCount element IDs are read.
                For lIndex = 1 To lCount
                    lEID = pEnumNetEID.Next
                    ' Converts the element ID back into class, feature and sub IDs, which are what
                    ' the flag display stores to identify its network element.
                    pNetElements.QueryIDs(lEID, esriElementType.esriETJunction, lFCID, lFeatureID, lSubID)
                    pJunctionFlagDisplay = New JunctionFlagDisplay
                    With pJunctionFlagDisplay
                        .FeatureClassID = lFCID
                        .FID = lFeatureID
                        .SubID = lSubID
                        ' Geometry comes from the network rather than from the feature, so the
                        ' flag sits on the junction element itself.
                        .Geometry = m_pGeometricNetwork.GeometryForJunctionEID(lEID)
                        .Symbol = m_pFlagSymbol
                    End With
                    ' No check for an existing flag on the same junction is made here, so clicking
                    ' again with the same selection calls AddJunctionFlag again.
                    pNetworkAnalysisExtFlags.AddJunctionFlag(pJunctionFlagDisplay)
                Next
            End If
            lFID = pEnumIDs.Next
        Loop
    End Sub

End Class
