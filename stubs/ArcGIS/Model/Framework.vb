' Stands in for the ArcMap application and document (ESRI.ArcGIS.Framework, ArcMapUI, esriSystem): the
' Application that the host hands to OnCreate, the MxDocument with its focus map, page layout and command bars,
' and UID.
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.EditorExt
Imports ESRI.ArcGIS.esriSystem
Imports ESRI.ArcGIS.Framework
Imports ESRI.ArcGIS.StandIn

Namespace ESRI.ArcGIS.esriSystem

    Public Class UIDClass
        Implements UID

        Public Property Value As Object Implements UID.Value
        Public Property SubType As Integer Implements UID.SubType
    End Class

End Namespace

Namespace ESRI.ArcGIS.Framework

    ''' <summary>The application object handed to the plug-ins.</summary>
    Public Class Application
        Implements IApplication

        Private ReadOnly _document As MxDocumentClass
        ''' <summary>Extensions by ProgID or CLSID (keys compare without case).</summary>
        Public ReadOnly Extensions As New Dictionary(Of String, IExtension)(StringComparer.OrdinalIgnoreCase)

        Public Sub New(document As MxDocumentClass)
            _document = document
            document.Application = Me
        End Sub

        ''' <summary>Raised whenever a selection, flag, barrier, result or edit changes, or a view is refreshed.</summary>
        Public Event StateChanged As EventHandler

        ''' <summary>The host main window's handle, returned by hWnd.</summary>
        Public Property HostHandle As Integer

        Public ReadOnly Property Document As IDocument Implements IApplication.Document
            Get
                Return _document
            End Get
        End Property

        Public ReadOnly Property hWnd As Integer Implements IApplication.hWnd
            Get
                ' hWnd gives whatever HostHandle holds, which is 0 until it is set, whereas ArcMap
                ' returns the handle of its main window.
                Return HostHandle
            End Get
        End Property

        ''' <summary>The extension registered under UID.Value, or Nothing.</summary>
        Public Function FindExtensionByCLSID(extensionCLSID As UID) As IExtension Implements IApplication.FindExtensionByCLSID
            Dim ext As IExtension = Nothing
            ' The lookup matches only the exact string in Value, ignoring case. An extension
            ' registered here under its ProgID is therefore not found through its CLSID, unlike
            ' ArcMap, where a UID set to either form names the same extension.
            If extensionCLSID IsNot Nothing AndAlso extensionCLSID.Value IsNot Nothing Then Extensions.TryGetValue(CStr(extensionCLSID.Value), ext)
            Return ext
        End Function

        ''' <summary>The extension registered under a ProgID, or Nothing.</summary>
        Public Function FindExtension(progID As String) As IExtension
            Return FindExtensionByCLSID(New UIDClass With {.Value = progID})
        End Function

        Public ReadOnly Property MxDocument As MxDocumentClass
            Get
                Return _document
            End Get
        End Property

        Public ReadOnly Property Map As MapClass
            Get
                Return DirectCast(_document.FocusMap, MapClass)
            End Get
        End Property

        Public Sub NotifyStateChanged()
            RaiseEvent StateChanged(Me, EventArgs.Empty)
        End Sub

        Friend Sub OnMapChanged(sender As Object, e As EventArgs)
            NotifyStateChanged()
        End Sub

        Friend Sub OnSelectionChanged()
            NotifyStateChanged()
        End Sub
    End Class

End Namespace

Namespace ESRI.ArcGIS.ArcMapUI

    ''' <summary>The ArcMap document: focus map, page layout, command bars, document events.</summary>
    Public Class MxDocumentClass
        Implements MxDocument

        Private _focusMap As MapClass
        Private ReadOnly _pageLayout As New PageLayoutClass
        Private _commandBars As CommandBars
        Private _application As Application

        Public Event NewDocument As IDocumentEvents_NewDocumentEventHandler Implements IDocumentEvents_Event.NewDocument
        Public Event OpenDocument As IDocumentEvents_OpenDocumentEventHandler Implements IDocumentEvents_Event.OpenDocument
        Public Event MapsChanged As IDocumentEvents_MapsChangedEventHandler Implements IDocumentEvents_Event.MapsChanged

        Public Sub New(map As MapClass)
            FocusMap = map
        End Sub

        Public Property Application As Application
            Get
                Return _application
            End Get
            Friend Set(value As Application)
                _application = value
                _commandBars = New CommandBars(value)
                AddHandler _pageLayout.ViewRefreshed, AddressOf value.OnMapChanged
                If _focusMap IsNot Nothing Then
                    AddHandler _focusMap.ViewRefreshed, AddressOf value.OnMapChanged
                    AddHandler _focusMap.SelectionChanged, AddressOf value.OnSelectionChanged
                End If
            End Set
        End Property

        ''' <summary>The focus map; setting another map raises MapsChanged and the page layout's FocusMapChanged.</summary>
        Public Property FocusMap As IMap Implements IMxDocument.FocusMap
            Get
                Return _focusMap
            End Get
            Set(value As IMap)
                If value Is _focusMap Then Return
                If _application IsNot Nothing AndAlso _focusMap IsNot Nothing Then
                    RemoveHandler _focusMap.ViewRefreshed, AddressOf _application.OnMapChanged
                    RemoveHandler _focusMap.SelectionChanged, AddressOf _application.OnSelectionChanged
                End If
                _focusMap = DirectCast(value, MapClass)
                If _application IsNot Nothing AndAlso _focusMap IsNot Nothing Then
                    AddHandler _focusMap.ViewRefreshed, AddressOf _application.OnMapChanged
                    AddHandler _focusMap.SelectionChanged, AddressOf _application.OnSelectionChanged
                End If
                _pageLayout.FocusMap = value
                RaiseEvent MapsChanged()
            End Set
        End Property

        ''' <summary>The active view: the focus map (data view).</summary>
        Public ReadOnly Property ActiveView As IActiveView Implements IMxDocument.ActiveView
            Get
                ' This is always the focus map, because this stub has no layout view; in ArcMap
                ' the active view is the page layout while layout view is shown.
                Return _focusMap
            End Get
        End Property

        Public ReadOnly Property PageLayout As IPageLayout Implements IMxDocument.PageLayout
            Get
                Return _pageLayout
            End Get
        End Property

        Public ReadOnly Property CommandBars As ICommandBars Implements IDocument.CommandBars
            Get
                Return _commandBars
            End Get
        End Property
    End Class

End Namespace

Namespace ESRI.ArcGIS.StandIn

    ''' <summary>The command bars: Find returns the ArcMap commands the plug-ins run, Nothing for others.
    ''' Known: esriArcMapUI.ClearSelectionCommand; esriEditorExt.UtilityNetworkPullDown with SubType 1 (clear
    ''' flags), 2 (clear barriers), 3 (clear results); {48EE0DEF-BF70-11D2-BABE-00C04FA33C20} SubType 1 (clear flags).</summary>
    Public Class CommandBars
        Implements ICommandBars

        Public Const ClearSelection As String = "esriArcMapUI.ClearSelectionCommand"
        Public Const NetworkPullDown As String = "esriEditorExt.UtilityNetworkPullDown"
        Public Const ClearFlagsCLSID As String = "{48EE0DEF-BF70-11D2-BABE-00C04FA33C20}"
        Public Const NetworkExtProgID As String = "esriEditorExt.UtilityNetworkAnalysisExt"

        Private ReadOnly _app As Application

        Public Sub New(app As Application)
            _app = app
        End Sub

        ''' <summary>
        ''' noRecurse and noCreate are ignored, and only the identifiers matched below give a
        ''' command; ArcMap's Find looks through every command it has registered.
        ''' </summary>
        Public Function Find(identifier As Object, Optional noRecurse As Boolean = False, Optional noCreate As Boolean = False) As ICommandItem Implements ICommandBars.Find
            Dim key As String, subType As Integer
            If TypeOf identifier Is UID Then
                key = CStr(DirectCast(identifier, UID).Value)
                subType = DirectCast(identifier, UID).SubType
            Else
                key = CStr(identifier)
            End If
            Dim action As Action = Nothing
            If String.Equals(key, ClearSelection, StringComparison.OrdinalIgnoreCase) Then
                action = Sub() _app.Map.ClearSelection()
            ElseIf String.Equals(key, NetworkPullDown, StringComparison.OrdinalIgnoreCase) Then
                Select Case subType
                    Case 1 : action = Sub() Flags().ClearFlags()
                    Case 2 : action = Sub() DirectCast(_app.FindExtension(NetworkExtProgID), INetworkAnalysisExtBarriers).ClearBarriers()
                    Case 3 : action = Sub() DirectCast(_app.FindExtension(NetworkExtProgID), INetworkAnalysisExtResults).ClearResults()
                End Select
            ElseIf String.Equals(key, ClearFlagsCLSID, StringComparison.OrdinalIgnoreCase) AndAlso subType = 1 Then
                action = Sub() Flags().ClearFlags()
            End If
            If action Is Nothing Then Return Nothing
            Return New CommandItem(Sub()
                                       action()
                                       _app.NotifyStateChanged()
                                   End Sub)
        End Function

        Private Function Flags() As INetworkAnalysisExtFlags
            Return DirectCast(_app.FindExtension(NetworkExtProgID), INetworkAnalysisExtFlags)
        End Function
    End Class

    ''' <summary>A command found on the command bars; Execute does its work.</summary>
    Public Class CommandItem
        Implements ICommandItem

        Private ReadOnly _action As Action

        Public Sub New(action As Action)
            _action = action
        End Sub

        Public Sub Execute() Implements ICommandItem.Execute
            _action()
        End Sub
    End Class

End Namespace
