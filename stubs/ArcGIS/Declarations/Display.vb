' Stands in for ArcObjects: declarations of the ESRI.ArcGIS.Display namespace that the plug-ins use.
' The colour, symbol and display objects live in Model/Display.vb.
Imports ESRI.ArcGIS.Geometry

Namespace ESRI.ArcGIS.Display

    ''' <summary>
    ''' Empty here; the ArcObjects IColor has RGB, Transparency and other members.
    ''' </summary>
    <ComImport(), Guid("EEB2BE5E-D97E-5529-9EC7-98FE933A5734")>
    Public Interface IColor
    End Interface

    <ComImport(), Guid("30346DDD-1140-5CDF-83AD-5ED4E890BF7C")>
    Public Interface IRgbColor
        Inherits IColor
        Property Red As Integer
        Property Green As Integer
        Property Blue As Integer
    End Interface

    ''' <summary>
    ''' Empty here; the ArcObjects ISymbol has Draw, SetupDC and ResetDC among others.
    ''' </summary>
    <ComImport(), Guid("DCB1A51B-D93B-59DC-A28F-D8C2FBD01DE2")>
    Public Interface ISymbol
    End Interface

    <ComImport(), Guid("42F02BCD-8436-5F5C-B4C4-3D20780738F0")>
    Public Interface ISimpleMarkerSymbol
        Property Color As IColor
        Property Style As esriSimpleMarkerStyle
        Property Outline As Boolean
        Property Size As Double
    End Interface

    <ComImport(), Guid("FC84783F-554A-5195-BD7A-BB913607397A")>
    Public Interface IScreenDisplay
        ReadOnly Property DisplayTransformation As IDisplayTransformation
    End Interface

    <ComImport(), Guid("0A6C0B46-8FC9-5D18-A9F7-EAF36843BB45")>
    Public Interface IDisplayTransformation
        ReadOnly Property DeviceFrame As tagRECT
        ReadOnly Property VisibleBounds As IEnvelope
    End Interface

    Public Structure tagRECT
        Public left As Integer
        Public top As Integer
        Public right As Integer
        Public bottom As Integer
    End Structure

    <ComImport(), Guid("D0D8A12B-A9D1-549B-AD63-CA51A9B435B0"), CoClass(GetType(RgbColorClass))>
    Public Interface RgbColor
        Inherits IRgbColor
    End Interface

    <ComImport(), Guid("05E9F6A6-D93D-5AAC-8AE0-13BAD4FC244F"), CoClass(GetType(SimpleMarkerSymbolClass))>
    Public Interface SimpleMarkerSymbol
        Inherits ISimpleMarkerSymbol, ISymbol
    End Interface

    Public Enum esriSimpleMarkerStyle
        esriSMSCircle = 0
        esriSMSSquare = 1
        esriSMSCross = 2
        esriSMSX = 3
        esriSMSDiamond = 4
    End Enum

End Namespace
