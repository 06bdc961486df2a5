' Stands in for ArcObjects: declarations of the ESRI.ArcGIS.Framework namespace that the plug-ins use.
' The objects behind them (Application, command bars) live in Model/Framework.vb.
Imports ESRI.ArcGIS.esriSystem

Namespace ESRI.ArcGIS.Framework

    <ComImport(), Guid("732751C7-C958-5C4C-A491-6C34637010F8")>
    Public Interface IApplication
        ReadOnly Property Document As IDocument
        ReadOnly Property hWnd As Integer
        Function FindExtensionByCLSID(extensionCLSID As UID) As IExtension
    End Interface

    <ComImport(), Guid("B4BA6AB2-AC07-519D-9E18-579E174F8F70")>
    Public Interface IDocument
        ReadOnly Property CommandBars As ICommandBars
    End Interface

    <ComImport(), Guid("81160266-F21B-532D-94DE-1CA865836832")>
    Public Interface ICommandBars
        Function Find(identifier As Object, Optional noRecurse As Boolean = False, Optional noCreate As Boolean = False) As ICommandItem
    End Interface

    <ComImport(), Guid("CEF53D2E-628C-560F-9A1A-43D75854B388")>
    Public Interface ICommandItem
        Sub Execute()
    End Interface

    ''' <summary>
    ''' Declares no members in this stub, whereas the ArcObjects IExtension has Name, Startup and
    ''' Shutdown.
    ''' </summary>
    <ComImport(), Guid("D54F4FCA-9623-5DA7-A0CA-752B3D74908D")>
    Public Interface IExtension
    End Interface

    <ComImport(), Guid("4107F7F9-51EF-5D6C-BC9F-33AF9416C79A")>
    Public Interface IDockableWindowDef
        ReadOnly Property Caption As String
        ReadOnly Property ChildHWND As Integer
        ReadOnly Property Name As String
        Sub OnCreate(hook As Object)
        Sub OnDestroy()
        ReadOnly Property UserData As Object
    End Interface

End Namespace
