' Runs a downstream trace from the flags placed through the utility network analysis extension,
' both as a toolbar command and as a trace task of that extension. OnCreate finds the extension in
' the hosting application. OnClick initializes and shows a SelectedWin form owned by the main
' window, then calls OnTraceExecution directly. OnTraceExecution builds a trace flow solver on the
' current network and copies the extension's barriers and its edge and junction flags into it. It
' then traces downstream and writes the resulting junctions and edges back through the extension
' as a map selection. m_netw must be set, either by OnCreate or by the extension calling
' OnCreate1, before a trace can run.
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Framework
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.esriSystem
Imports ESRI.ArcGIS.Geometry
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.EditorExt
Imports ESRI.ArcGIS.NetworkAnalysis
Imports ESRI.ArcGIS.ADF.BaseClasses
Imports ESRI.ArcGIS.ADF.CATIDs

''' <summary>
''' Summary description for run_trace.
''' </summary>
<ComClass(run_trace.ClassId, run_trace.InterfaceId, run_trace.EventsId)>
Public Class run_trace
    Inherits BaseCommand
    Implements ESRI.ArcGIS.EditorExt.ITraceTask

    '   +++Global Variables (m_, g_, s_, c_)
    Private m_pApp As IApplication
    ''' <summary>
    ''' Fields filled in OnCreate; m_pResultJunctions and m_pResultEdges keep the last trace's
    ''' results after OnTraceExecution returns.
    ''' </summary>
    Private m_pMxDoc As IMxDocument
    Private m_netw As IUtilityNetworkAnalysisExt
    Private m_results As INetworkAnalysisExtResults
    Private m_TraceTasks As ITraceTasks
    Private m_tracflowsolver As ITraceFlowSolver
    Private m_pResultJunctions As IEnumNetEID
    Private m_pResultEdges As IEnumNetEID
    ''' <summary>
    ''' The hook object exactly as passed to OnCreate, kept so OnClick can take the application from
    ''' it.
    ''' </summary>
    Private m_hook As Object

#Region "COM GUIDs"
    Public Const ClassId As String = "DD678A99-2C16-479D-AE2A-E183BEB3626D"
    Public Const InterfaceId As String = "668E5A3E-45A9-4C57-9CD6-3A9FCDD2B6BE"
    Public Const EventsId As String = "6DF5EF93-1CD6-4E43-B6BC-50AEF6528B09"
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
        MyBase.m_caption = "Outage Trace Tool"
        MyBase.m_category = "PYXIS OMS Tools"
        MyBase.m_message = "Automated Outage tool"
        MyBase.m_toolTip = "Run outage trace"
        MyBase.m_name = "Outage Trace tool"

        ' The bitmap comes from an embedded resource, so this manifest name must match the
        ' assembly's root namespace and the file name, or construction fails.
        MyBase.m_bitmap = New Bitmap(GetType(run_trace).Assembly.GetManifestResourceStream("ElvaRen.FAST.BMP"))
    End Sub

    ''' <summary>
    ''' Always true, so the task can be solved whatever flags are placed; OnTraceExecution handles a
    ''' missing network itself.
    ''' </summary>
    Public ReadOnly Property EnableSolve As Boolean Implements ITraceTask.EnableSolve
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Called Name1 because the class already has a Name from BaseCommand; this is the name the
    ''' task reports to the extension.
    ''' </summary>
    Public ReadOnly Property Name1 As String Implements ITraceTask.Name
        Get
            Return "Downstream Customer trace"
        End Get
    End Property

    ''' <summary>
    ''' Called when the extension loads the task; it gives m_netw a value even if the command's
    ''' OnCreate never ran.
    ''' </summary>
    Public Sub OnCreate1(ByVal utilityNetworkAnalysis As IUtilityNetworkAnalysisExt) Implements ITraceTask.OnCreate
        m_netw = utilityNetworkAnalysis
    End Sub


    ''' <summary>
    ''' Traces in up to two passes, first from all edge flags and then from all junction flags; when
    ''' both kinds are placed, the junction pass creates its selection last.
    ''' </summary>
    Public Sub OnTraceExecution() Implements ITraceTask.OnTraceExecution

        GC.Collect()

        Dim pNetAnalysisExt As INetworkAnalysisExt
        Dim pNetworkAnalysisExtFlags As INetworkAnalysisExtFlags
        Dim pTraceFlowSolver As ITraceFlowSolver
        Dim pResultJunctions As IEnumNetEID = Nothing
        Dim pResultEdges As IEnumNetEID = Nothing
        Dim pTraceTasks As ITraceTasks
        Dim pFlowElements As esriFlowElements
        Dim pEnumNetEIDBuilder As IEnumNetEIDBuilder
        Dim pNetworkAnalysisResults As INetworkAnalysisExtResults
        Dim pGeometricNetwork As IGeometricNetwork
        Dim pUtilityNetwork As IUtilityNetwork
        Dim pNetSolver As INetSolver
        Dim lFlagIndex As Integer
        Dim lEdgeFlagCount As Integer
        Dim lJunctionFlagCount As Integer
        Dim pFlagDisplay As IFlagDisplay
        Dim pFlagDisplay2 As IFlagDisplay
        Dim pEdgeFlagDisplay As IEdgeFlagDisplay
        Dim pJunctionFlagDisplay As IJunctionFlagDisplay
        Dim pJunctionFlag As INetFlag
        Dim pNetFlag As INetFlag
        Dim pEdgeFlag As IEdgeFlag
        Dim pEdgeFlags() As IEdgeFlag = Nothing
        Dim pJunctionFlags() As IJunctionFlag = Nothing
        Dim pNetworkAnalysisExtBarriers As INetworkAnalysisExtBarriers
        Dim pEdgeBarriers As INetElementBarriers = Nothing
        Dim pSelectionSetBarriers As ISelectionSetBarriers = Nothing ' If using selectionsets to define Barriers
        Dim pJunctionBarriers As INetElementBarriers = Nothing

        pNetAnalysisExt = m_netw
        pGeometricNetwork = pNetAnalysisExt.CurrentNetwork
        ' With no current network, the method returns without a message and creates no new
        ' selection.
        If pGeometricNetwork Is Nothing Then Exit Sub
        pUtilityNetwork = pGeometricNetwork.Network
        pNetSolver = New TraceFlowSolver
        pNetSolver.SourceNetwork = pUtilityNetwork
        pNetworkAnalysisExtBarriers = m_netw

        ' Barriers placed through the extension are copied into the solver for both element types,
        ' together with any selection-set barriers, so the trace stops at them.
        pNetworkAnalysisExtBarriers.CreateElementBarriers(pJunctionBarriers, pEdgeBarriers)
        pNetworkAnalysisExtBarriers.CreateSelectionBarriers(pSelectionSetBarriers)

        pNetSolver.ElementBarriers(esriElementType.esriETEdge) = pEdgeBarriers
        pNetSolver.ElementBarriers(esriElementType.esriETJunction) = pJunctionBarriers

        pNetSolver.SelectionSetBarriers = pSelectionSetBarriers

        pTraceFlowSolver = pNetSolver
        pNetworkAnalysisExtFlags = m_netw
        lEdgeFlagCount = pNetworkAnalysisExtFlags.EdgeFlagCount
        lJunctionFlagCount = pNetworkAnalysisExtFlags.JunctionFlagCount

        ' Comparing an Integer with Nothing compares it with 0, so the array is built only when at
        ' least one edge flag exists.
        If lEdgeFlagCount <> Nothing Then
            ReDim pEdgeFlags(lEdgeFlagCount - 1)
            'loop over the flags that were placed on the map and fill in edge flag array
            For lFlagIndex = 0 To lEdgeFlagCount - 1
                pFlagDisplay = pNetworkAnalysisExtFlags.EdgeFlag(lFlagIndex)
                pEdgeFlagDisplay = pFlagDisplay
                pNetFlag = New EdgeFlag
                pEdgeFlag = pNetFlag
                ' Each flag is rebuilt from the display's class, feature and sub IDs, which
                ' identify its network element to the solver; edge flags also carry their position
                ' along the edge.
                pEdgeFlag.Position = pEdgeFlagDisplay.Percentage
                pNetFlag.UserClassID = pFlagDisplay.FeatureClassID
                pNetFlag.UserID = pFlagDisplay.FID
                pNetFlag.UserSubID = pFlagDisplay.SubID
                pEdgeFlags(lFlagIndex) = pEdgeFlag
            Next
        End If

        'Create the Junction Flag Array
        If lJunctionFlagCount <> Nothing Then
            ' For example, three junction flags give an array with indices 0 to 2.
            ReDim pJunctionFlags(lJunctionFlagCount - 1)
            For lFlagIndex = 0 To lJunctionFlagCount - 1
                pFlagDisplay2 = pNetworkAnalysisExtFlags.JunctionFlag(lFlagIndex)
                pJunctionFlagDisplay = pFlagDisplay2
                pJunctionFlag = New JunctionFlag
                pJunctionFlag.UserClassID = pFlagDisplay2.FeatureClassID
                pJunctionFlag.UserID = pFlagDisplay2.FID
                pJunctionFlag.UserSubID = pFlagDisplay2.SubID
                pJunctionFlags(lFlagIndex) = pJunctionFlag
            Next
        End If

        'Now do the trace - gather junction and edge flags and put them into a selection
        If lEdgeFlagCount > 0 Then
            ' All edge flags are set as origins together, so the trace covers every flag.
            CType(pTraceFlowSolver, ITraceFlowSolverGEN).PutEdgeOrigins(pEdgeFlags)
            pTraceTasks = m_netw
            ' The flow-elements setting chosen in the extension (junctions, edges or both) decides
            ' which of the two result enumerators the solver fills.
            pFlowElements = pTraceTasks.TraceFlowElements
            pTraceFlowSolver.FindFlowElements(esriFlowMethod.esriFMDownstream, pFlowElements, pResultJunctions, pResultEdges)
            pNetAnalysisExt = m_netw

            ' A Nothing result, such as junctions when only edges were requested, is replaced by
            ' an empty enumerator of the right element type, so CreateSelection always receives
            ' two enumerators.
            If pResultJunctions Is Nothing Then
                pEnumNetEIDBuilder = New EnumNetEIDArray
                pEnumNetEIDBuilder.Network = pNetAnalysisExt.CurrentNetwork.Network
                pEnumNetEIDBuilder.ElementType = esriElementType.esriETJunction
                m_pResultJunctions = pEnumNetEIDBuilder
            Else
                m_pResultJunctions = pResultJunctions
            End If
            If pResultEdges Is Nothing Then
                pEnumNetEIDBuilder = New EnumNetEIDArray
                pEnumNetEIDBuilder.Network = pNetAnalysisExt.CurrentNetwork.Network
                pEnumNetEIDBuilder.ElementType = esriElementType.esriETEdge
                m_pResultEdges = pEnumNetEIDBuilder
            Else
                m_pResultEdges = pResultEdges
            End If
            pNetworkAnalysisResults = m_netw
            ' ResultsAsSelection makes CreateSelection select the traced features in their layers
            ' instead of drawing result graphics.
            pNetworkAnalysisResults.ResultsAsSelection = True
            pNetworkAnalysisResults.CreateSelection(m_pResultJunctions, m_pResultEdges)
        End If

        If lJunctionFlagCount > 0 Then
            ' Same steps as the edge pass; this FindFlowElements call overwrites pResultJunctions
            ' and pResultEdges and the stored result fields.
            CType(pTraceFlowSolver, ITraceFlowSolverGEN).PutJunctionOrigins(pJunctionFlags)
            pTraceTasks = m_netw
            pFlowElements = pTraceTasks.TraceFlowElements
            pTraceFlowSolver.FindFlowElements(esriFlowMethod.esriFMDownstream, pFlowElements, pResultJunctions, pResultEdges)
            pNetAnalysisExt = m_netw

            If pResultJunctions Is Nothing Then
                pEnumNetEIDBuilder = New EnumNetEIDArray
                pEnumNetEIDBuilder.Network = pNetAnalysisExt.CurrentNetwork.Network
                pEnumNetEIDBuilder.ElementType = esriElementType.esriETJunction
                m_pResultJunctions = pEnumNetEIDBuilder
            Else
                m_pResultJunctions = pResultJunctions
            End If
            If pResultEdges Is Nothing Then
                pEnumNetEIDBuilder = New EnumNetEIDArray
                pEnumNetEIDBuilder.Network = pNetAnalysisExt.CurrentNetwork.Network
                pEnumNetEIDBuilder.ElementType = esriElementType.esriETEdge
                m_pResultEdges = pEnumNetEIDBuilder
            Else
                m_pResultEdges = pResultEdges
            End If
            pNetworkAnalysisResults = m_netw
            pNetworkAnalysisResults.ResultsAsSelection = True
            pNetworkAnalysisResults.CreateSelection(m_pResultJunctions, m_pResultEdges)
        End If
    End Sub

    Public Overrides Sub OnCreate(ByVal hook As Object)
        ' Only an IApplication hook fills the fields; with any other hook, m_netw is left for the
        ' extension to set through OnCreate1.
        If hook IsNot Nothing Then
            If TypeOf hook Is IApplication Then
                Dim pUID As New UID
                m_hook = hook
                m_pApp = CType(hook, IApplication)

                m_pMxDoc = m_pApp.Document

                pUID.Value = "esriEditorExt.UtilityNetworkAnalysisExt"


                'Find the Network extension
                m_netw = CType(m_pApp.FindExtensionByCLSID(pUID), IUtilityNetworkAnalysisExt)

                ' The same extension object, seen through its results interface.
                m_results = CType(m_netw, INetworkAnalysisExtResults)
            End If
        End If
        ' Directory of this assembly, stored with a trailing backslash so a file name can be
        ' appended directly.
        APPLICATION_DIR = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\"
    End Sub

    Public Overrides Sub OnClick()
        ' A new form is created and initialized with the application on every click, and the trace
        ' starts as soon as Show returns.
        Dim frm As New SelectedWin
        ' m_pApp is always re-taken from m_hook here, the object passed to OnCreate.
        m_pApp = Nothing

        If m_pApp Is Nothing Then
            m_pApp = m_hook
        End If

        Call frm.OnCreate(m_pApp)
        ' The application's main window handle is wrapped so it can serve as the form's owner
        ' window.
        frm.Show(New Win32HWNDWrapper(CType(m_pApp.hWnd, IntPtr)))
        Call OnTraceExecution()
    End Sub


End Class
