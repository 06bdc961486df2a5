Imports System.Drawing
Imports System.Runtime.InteropServices
Imports ESRI.ArcGIS.ADF.BaseClasses
Imports ESRI.ArcGIS.ADF.CATIDs
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.esriSystem
Imports ESRI.ArcGIS.Framework
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.EditorExt
Imports ESRI.ArcGIS.Display
Imports ESRI.ArcGIS.NetworkAnalysis

''' <summary>
''' Command and trace task: traces from the map flags, turns the junctions found in disabled layers
''' into barriers, traces again, selects the end elements, then reads up_field from the selection of
''' layer_nm into content_out.
''' </summary>
<ComClass(next_upstream.ClassId, next_upstream.InterfaceId, next_upstream.EventsId)> _
Public Class next_upstream
    Inherits BaseCommand
    Implements ITraceTask
    Implements ITraceTaskResults

#Region "Class Members"
    Private m_pUtilityNetworkAnalysisExt As IUtilityNetworkAnalysisExt
    Private m_pResultJunctions As IEnumNetEID
    Private m_pResultEdges As IEnumNetEID
    Private m_lJuncEID As Long
    Private m_pApp As IApplication
    Private m_pMxDoc As IMxDocument
    Private pmap As IMap
    Private m_results As INetworkAnalysisExtResults
    Private m_lyr As String
    Private m_fld As String
    Private m_contents As String
#End Region

#Region "COM GUIDs"
    ''' <summary>
    ''' These GUIDs identify the COM class; changing them registers a new class, so existing
    ''' registrations no longer resolve to this one.
    ''' </summary>
    Public Const ClassId As String = "4B6BD34E-4176-43D9-BD52-9E80301D9B2B"
    Public Const InterfaceId As String = "DC5A5A8C-20EE-4C93-8482-76357CC0B5C7"
    Public Const EventsId As String = "3B9D06C8-1EA7-49EA-94D0-C4AD0515798C"
#End Region

#Region "ArcMap Command Implementation"
#Region "COM Registration Function(s)"
    <ComRegisterFunction()> _
    Public Shared Sub Reg(ByVal regKey As String)
        ' Required for ArcGIS Component Category Registrar support
        MxCommands.Register(regKey)
    End Sub

    <ComUnregisterFunction()> _
    Public Shared Sub Unreg(ByVal regKey As String)
        ' Required for ArcGIS Component Category Registrar support
        MxCommands.Unregister(regKey)
    End Sub
#End Region

    Public Sub New()
        MyBase.m_caption = "Next Upstream Device"  'localizable text
        MyBase.m_category = "Star Custom Commands" ' localizable text
        MyBase.m_message = "Finds Next Upstream sectionalizing device" 'localizable text
        MyBase.m_toolTip = "Find Next upstream Secitonalizing device" 'localizable text
        MyBase.m_name = "Upstream Device finder"

        'bitmap resource
        MyBase.m_bitmap = New Bitmap(GetType(next_upstream).Assembly.GetManifestResourceStream("ElvaRen.ARW02UP.BMP"))

    End Sub

    Public Overrides Sub OnCreate(ByVal hook As Object)
        If TypeOf hook Is IApplication Then
            Dim pUID As UID
            pUID = New UID

            ' Setup runs only when hosted by an IApplication; otherwise the extension, document
            ' and map members stay Nothing.
            m_pApp = hook
            m_pMxDoc = m_pApp.Document

            pUID.Value = "esriEditorExt.UtilityNetworkAnalysisExt"
            m_pUtilityNetworkAnalysisExt = m_pApp.FindExtensionByCLSID(pUID)
            ' Same extension object, held through its results interface.
            m_results = m_pUtilityNetworkAnalysisExt
            ' Captured once at creation; OnTraceExecution reads FocusMap again because the focused
            ' data frame can change.
            pmap = m_pMxDoc.FocusMap
        End If
        ' Trailing backslash lets callers append a file name directly.
        APPLICATION_DIR = System.IO.Path.GetDirectoryName([System].Reflection.Assembly.GetExecutingAssembly.Location) & "\"
    End Sub

#Region "ITraceTask Implementation"
    ''' <summary>
    ''' Called when the extension hosts this class as a trace task; it replaces the extension found
    ''' in OnCreate.
    ''' </summary>
    Public Sub OnCreate1(ByVal utilityNetworkAnalysis As IUtilityNetworkAnalysisExt) Implements ITraceTask.OnCreate
        m_pUtilityNetworkAnalysisExt = utilityNetworkAnalysis
    End Sub
    Public Sub OnTraceExecution() Implements ITraceTask.OnTraceExecution
        On Error GoTo ErrHandler

        ' If executing the trace task from the toolbar, the feature selection is cleared
        m_pMxDoc.FocusMap.ClearSelection()

        'If you allow multiple flags, you must keep track of the junction flag EID
        'so it can be excluded for subsequent traces.
        m_lJuncEID = -1

        Dim pTraceFlowSolver As ITraceFlowSolver
        Dim pEnumNetEID As IEnumNetEID
        Dim pEnumEdgeEID As IEnumNetEID

        'Define an ITraceFlowSolver interface for the UtilityNetwork's network.
        'Add a barrier on each junction found by the first trace
        'Trace again with the barriers and set the results
        pTraceFlowSolver = UTIL_CoreTraceSetup
        ' UTIL_CoreTraceSetup returns Nothing after showing its own error, so the trace stops
        ' quietly here.
        If pTraceFlowSolver Is Nothing Then Exit Sub

        'Trace from the flags to find the junctions that define barriers
        pTraceFlowSolver.FindFlowElements(esriFlowMethod.esriFMConnected, esriFlowElements.esriFEJunctions, pEnumNetEID, pEnumEdgeEID)
        'Recreate the TraceFlowSolver so apply new barriers
        pTraceFlowSolver = UTIL_CoreTraceSetup()
        ' Barriers go on the new solver only; the first solver is dropped so the second trace
        ' starts from the same flags with just these barriers added.
        UTIL_SetBarriers(pEnumNetEID, pTraceFlowSolver)
        'Trace again with the new barriers
        pTraceFlowSolver.FindFlowEndElements(esriFlowMethod.esriFMConnected, esriFlowElements.esriFEJunctions, pEnumNetEID, pEnumEdgeEID)

        ' Holds the end junctions of the barrier trace, not every junction reached by the first
        ' trace.
        m_pResultJunctions = pEnumNetEID
        m_pResultEdges = pEnumEdgeEID

        'Display the results as a selection
        Dim pResultsDisplay As INetworkAnalysisExtResults
        pResultsDisplay = m_pUtilityNetworkAnalysisExt
        ' Removes the previous trace's results so the selection reflects only this run.
        pResultsDisplay.ClearResults()
        ' Must be set before CreateSelection so results become a feature selection, which the
        ' layer loop below reads.
        pResultsDisplay.ResultsAsSelection = True

        'Use trace results to get the selected features
        pResultsDisplay.CreateSelection(pEnumNetEID, pEnumEdgeEID)

        Dim pLayers As IEnumLayer
        Dim pLayer As ILayer
        Dim pDeviceLayer As IFeatureLayer = Nothing
        Dim pJunctionSet As ISelectionSet = Nothing
        Dim pSelCur As ICursor = Nothing

        pmap = m_pMxDoc.FocusMap 'this needs to be placed here to get active map (incase there are multiple data frames)

        pLayers = pmap.Layers(Nothing, True)
        pLayer = pLayers.Next
        While Not pLayer Is Nothing
            ' Layer names match case-insensitively; the loop stops at the first matching layer
            ' whose selection is not empty.
            If UCase(pLayer.Name) = UCase(layer_nm) Then
                pDeviceLayer = pLayer
                If Not pDeviceLayer Is Nothing Then
                    Dim pFeatSelect As IFeatureSelection = pDeviceLayer
                    pJunctionSet = pFeatSelect.SelectionSet
                    If pJunctionSet.Count <> 0 Then Exit While 'this breaks out of the while loop

                End If
            End If
            pLayer = pLayers.Next
        End While

        ' From the toolbar no layer_nm is set, so no layer matches: the run ends with its selection.
        If pJunctionSet Is Nothing Then Exit Sub
        pJunctionSet.Search(Nothing, False, pSelCur)
        Dim pRow As IRow
        pRow = pSelCur.NextRow
        Dim pFieldString As String

        Dim lName As String


        Do While Not pRow Is Nothing
            lName = pDeviceLayer.Name
            If UCase(lName) = UCase(layer_nm) Then
                ' A DBNull value becomes an empty string.
                If IsDBNull(pRow.Value(pRow.Fields.FindField(up_field))) Then
                    pFieldString = ""
                Else
                    pFieldString = pRow.Value(pRow.Fields.FindField(up_field))
                End If
                ' Overwritten for each row, so content_out ends with the value from the last
                ' selected row.
                content_out = pFieldString
            End If
            pRow = pSelCur.NextRow
        Loop
        If Marshal.IsComObject(pSelCur) Then Marshal.ReleaseComObject(pSelCur)

        Exit Sub

ErrHandler:
        MsgBox("ITraceTask_OnTraceExecution - " + Err.Description)
    End Sub

    Public Property layer_nm() As String
        Get
            Return m_lyr
        End Get

        Set(ByVal Value As String)
            m_lyr = Value
        End Set
    End Property
    Public Property up_field() As String
        Get
            Return m_fld
        End Get

        Set(ByVal Value As String)
            m_fld = Value
        End Set
    End Property
    Public Property content_out() As String
        Get
            Return m_contents
        End Get

        Set(ByVal Value As String)
            m_contents = Value
        End Set
    End Property

    ''' <summary>
    ''' False until a network is loaded and there is exactly one junction flag or exactly one edge
    ''' flag; with "Or", one junction flag enables it whatever the edge flag count.
    ''' </summary>
    Public ReadOnly Property EnableSolve() As Boolean Implements ITraceTask.EnableSolve
        Get
            EnableSolve = False
            Dim pNAExt As INetworkAnalysisExt
            Dim lNumNetworks As Long
            Dim pFlagsDisplay As INetworkAnalysisExtFlags
            'The user must have at least one flag before using this tool
            pNAExt = m_pUtilityNetworkAnalysisExt
            lNumNetworks = pNAExt.NetworkCount
            If lNumNetworks = 0 Then Exit Property

            pFlagsDisplay = m_pUtilityNetworkAnalysisExt
            With pFlagsDisplay
                'Allow trace if exactly one junction flag or one edge flag is placed on the network
                If .JunctionFlagCount = 1 Or _
                   .EdgeFlagCount = 1 Then EnableSolve = True
            End With
        End Get
    End Property

    Public ReadOnly Property Name1() As String Implements ITraceTask.Name
        Get
            Name1 = ""
        End Get
    End Property


    Public ReadOnly Property ResultEdges() As IEnumNetEID Implements ITraceTaskResults.ResultEdges
        Get
            ResultEdges = m_pResultEdges
        End Get
    End Property

    Public ReadOnly Property ResultJunctions() As IEnumNetEID Implements ITraceTaskResults.ResultJunctions
        Get
            ResultJunctions = m_pResultJunctions
        End Get
    End Property

    Private Sub ResultNotification()
        On Error GoTo ErrHandler
        If m_pResultJunctions.Count <> 1 Then MsgBox(m_pResultJunctions.Count & " feature(s) selected.")
        Exit Sub

ErrHandler:
        MsgBox("ResultNotification - " + Err.Description)
    End Sub

    ''' <summary>
    ''' Builds junction barriers from pResultJunctions for each feature layer the extension marks as
    ''' disabled, and puts them on pNetSolver.
    ''' </summary>
    Private Sub UTIL_SetBarriers(ByVal pResultJunctions As IEnumNetEID, ByVal pNetSolver As INetSolver)
        On Error GoTo ErrHandler
        Dim pNAExt As INetworkAnalysisExt
        Dim pFeatureLayer As IFeatureLayer
        Dim pElementBarriers As INetElementBarriers
        Dim pNAExtBarriers As INetworkAnalysisExtBarriers
        Dim alBarriers() As Integer
        Dim lCtr As Integer
        Dim lCount As Long
        Dim lIndex As Long
        Dim lFCID As Long 'because I am working with a trace from the junctions, only get the edge feature classes that are visible
        Dim lUserClassID As Long
        Dim lUserID As Long
        Dim lUserSubID As Long
        Dim lEID As Long '12012010 - for exclude, the junction flag EID can no longer be retrieved using GetEID since
        Dim pNetElements As INetElements
        'Return network elements interface from the utility network
        pNAExt = m_pUtilityNetworkAnalysisExt
        pNAExtBarriers = pNAExt
        pElementBarriers = New NetElementBarriers
        pElementBarriers.ElementType = esriElementType.esriETJunction
        pElementBarriers.Network = pNAExt.CurrentNetwork.Network
        pNetElements = pNAExt.CurrentNetwork.Network
        'For each disabled feature layer, add barrier if its junction is in the trace results
        For lCtr = 0 To pNAExt.FeatureLayerCount - 1
            pFeatureLayer = pNAExt.FeatureLayer(lCtr)
            ' Only disabled layers get barriers; the junctions of enabled layers stay traversable.
            If Not pNAExtBarriers.GetDisabledLayer(pFeatureLayer) Then GoTo NextLayer
            lFCID = pFeatureLayer.FeatureClass.FeatureClassID
            '1026213 changed all lCount instances to lCount = 0, to reset its new value from last iteration
            lCount = 0
            ' The enumeration is consumed by each layer's pass, so it must be rewound before the
            ' next layer reads it.
            pResultJunctions.Reset()
            'Loop thru result junctions and add barriers to those besides the found junction flag
            For lIndex = 1 To pResultJunctions.Count
                lEID = pResultJunctions.Next
                ' Skips the junction flag's own EID so the origin is never turned into a barrier.
                If m_lJuncEID = lEID Then GoTo NextIndex
                ' Converts the EID to class, feature and sub IDs so it can be matched against this
                ' layer's class ID.
                pNetElements.QueryIDs(lEID, esriElementType.esriETJunction, lUserClassID, lUserID, lUserSubID)
                If lUserClassID = lFCID Then
                    ' Grows the array by one slot per match; with three matches the bounds end at
                    ' 0 to 2 and lCount is 3.
                    ReDim Preserve alBarriers(lCount)
                    alBarriers(lCount) = lUserID
                    lCount = lCount + 1
                End If
NextIndex:
            Next
            If lCount > 0 Then
                'Only set barriers to the feature layer class if some exist; one call hands over the whole
                'array, read from its first element
                pElementBarriers.SetBarriers(lFCID, lCount, alBarriers(0))
                ' The same barrier object is shared by all layers and reassigned to the solver
                ' after each layer that has matches.
                pNetSolver.ElementBarriers(esriElementType.esriETJunction) = pElementBarriers
            End If
NextLayer:
        Next
        Exit Sub
ErrHandler:
        MsgBox("UTIL_SetBarriers - " + Err.Description)
    End Sub

    ''' <summary>
    ''' Creates a new solver on every call, with origins taken from the flags currently on the map.
    ''' </summary>
    Public Function UTIL_CoreTraceSetup() As ITraceFlowSolver
        On Error GoTo ErrorHandler

        Dim pNAExt As INetworkAnalysisExt
        pNAExt = m_pUtilityNetworkAnalysisExt
        Dim pTraceSolver As INetSolver
        Dim pNAExtFlags As INetworkAnalysisExtFlags
        Dim pFlagDisplay As IFlagDisplay
        Dim pEdgeFlagDisplay As IEdgeFlagDisplay
        Dim lFlagCount As Long, lFlagCount2 As Long, lCtr As Long
        Dim pNetElements As INetElements
        'Define an ITraceFlowSolver interface for the UtilityNetwork's network
        Dim pEdgeOrigins() As IEdgeFlag, pJunctionOrigins() As IJunctionFlag
        Dim pNetFlag As INetFlag
        Dim pEdgeFlag As IEdgeFlag
        Dim lTraceTaskFlowSolver As ITraceFlowSolverGEN
        Dim pTraceTasks As ITraceTasks
        pNetElements = pNAExt.CurrentNetwork.Network
        pTraceSolver = New TraceFlowSolver
        pTraceSolver.SourceNetwork = pNetElements
        ' Same solver object, held through the interface that accepts origins.
        lTraceTaskFlowSolver = pTraceSolver
        'Define the trace flow solver origins based on the map flag display.
        pNAExtFlags = m_pUtilityNetworkAnalysisExt
        'Origins may be either edge or junction flags
        lFlagCount2 = pNAExtFlags.EdgeFlagCount
        If Not lFlagCount2 = 0 Then
            ' The VB upper bound is inclusive, so count - 1 gives exactly count slots.
            ReDim pEdgeOrigins(lFlagCount2 - 1)
            For lCtr = 0 To lFlagCount2 - 1
                pFlagDisplay = pNAExtFlags.EdgeFlag(lCtr)
                pEdgeFlagDisplay = pFlagDisplay
                pNetFlag = New EdgeFlag
                pEdgeFlag = pNetFlag
                'At either a percentage or a fraction along the edge
                pEdgeFlag.Position = pEdgeFlagDisplay.Percentage
                pNetFlag.UserClassID = pFlagDisplay.FeatureClassID
                pNetFlag.UserID = pFlagDisplay.FID
                pNetFlag.UserSubID = pFlagDisplay.SubID
                pEdgeOrigins(lCtr) = CType(pNetFlag, IEdgeFlag)
            Next
            lTraceTaskFlowSolver.PutEdgeOrigins(pEdgeOrigins)
        End If

        'Origins may also be junction flags
        lFlagCount = pNAExtFlags.JunctionFlagCount
        If Not lFlagCount = 0 Then
            ReDim pJunctionOrigins(lFlagCount - 1)
            For lCtr = 0 To lFlagCount - 1
                pFlagDisplay = pNAExtFlags.JunctionFlag(lCtr)
                pNetFlag = New JunctionFlag
                pNetFlag.UserClassID = pFlagDisplay.FeatureClassID
                pNetFlag.UserID = pFlagDisplay.FID
                pNetFlag.UserSubID = pFlagDisplay.SubID
                pJunctionOrigins(lCtr) = CType(pNetFlag, IJunctionFlag)
                'The found junction origin's EID needs to be stored for the exclude
                '12012010 - found that the junctionOriginEID cannot be retrieved using the GetEID method after
                'the solve.  Most probably an ArcGIS bug
                m_lJuncEID = pNetElements.GetEID(pFlagDisplay.FeatureClassID, pFlagDisplay.FID, pFlagDisplay.SubID, esriElementType.esriETJunction)
            Next
            lTraceTaskFlowSolver.PutJunctionOrigins(pJunctionOrigins)
        End If



        pTraceTasks = m_pUtilityNetworkAnalysisExt
        ' Copies the extension's indeterminate-flow setting so this trace follows the same rule as
        ' the toolbar traces.
        lTraceTaskFlowSolver.TraceIndeterminateFlow = pTraceTasks.TraceIndeterminateFlow

        ' On error the handler exits without this assignment, so callers get Nothing.
        UTIL_CoreTraceSetup = lTraceTaskFlowSolver


        Exit Function
ErrorHandler:
        MsgBox("Unexpected error:" & vbCrLf & Err.Description, MsgBoxStyle.OkOnly, "My Upstream Trace")
    End Function

    Public Overrides Sub OnClick()
        OnTraceExecution()
    End Sub

#End Region
#End Region


End Class
