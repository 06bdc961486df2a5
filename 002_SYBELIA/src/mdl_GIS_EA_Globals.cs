/*
 * Holds shared static state and helpers for an ArcMap extension that works on a utility geometric
 * network. OnCreate stores the application hook in g_pApp. Nearly every helper then re-reads the
 * document and its focus map into g_pMxDoc and g_pMap and walks layers by index, so a number from
 * GetLayerNumber can be passed as the LayerNum of the selection, object-ID and cursor helpers.
 * Tracing runs in order: GeometricNetworkRef finds the network extension,
 * SetJunctionFlagOnSelectedPoints turns a cursor of point features into junction flags and a
 * three-row ID table, and TraceDownstream uses that table as trace origins and shows the result as
 * a map selection. Constants supply section ID prefixes and type codes, and the two message
 * helpers share one set of message fields.
 */
using System;
using System.Text;
using System.Windows.Forms;
using ESRI.ArcGIS.Geodatabase;
using ESRI.ArcGIS.Carto;
using ESRI.ArcGIS.ArcMapUI;
using ESRI.ArcGIS.EditorExt;
using ESRI.ArcGIS.NetworkAnalysis;
using ESRI.ArcGIS.Geometry;
using ESRI.ArcGIS.Display;
using ESRI.ArcGIS.esriSystem;
using Microsoft.VisualBasic;
using System.Configuration;
using ESRI.ArcGIS.Framework;
namespace SYBELIA
{
    /// <summary>
    /// Every member is static, so every caller shares the same application, map, network and
    /// message state; a helper that reassigns g_pMxDoc or g_pMap changes what the other helpers
    /// see.
    /// </summary>
    sealed class mdl_GIS_EA_Globals
    {
        /// <summary>
        /// These are fixed option labels. cPhaseSameAsDescription has two spaces after its opening
        /// asterisks and the others have one, so any comparison against these values should use the
        /// constants rather than retyped text.
        /// </summary>
        public const string cPhaseSameAsUpline = "*** Upline Section Phase Configuration ***";
        public const string cPhaseSameAsDescription = "***  Phase Based On Descriptions ***";
        public const string cSameAsCond = "*** Conductor Description, Ph-A ***";
        public const string cPhaseSameAsConsumer = "*** Con Section Phase Configuration ***";

        /// <summary>
        /// "PC" and "SC" are also the first letters of the PC1, PC2, SC1 and SC2 prefixes below, so
        /// a starts-with test on the shorter prefix also matches the numbered ones.
        /// </summary>
        public const string cPCsectionIDadder = "PC";
        public const string cSCsectionIDadder = "SC";
        /// <summary>
        /// This is the base connection string, which GetConnectionString extends with the server
        /// and catalog. Connect Timeout is in seconds, so 600 allows ten minutes. Pooling keeps at
        /// least two connections open, and Enlist=False stops connections from joining an ambient
        /// transaction.
        /// </summary>
        public const string SQL_CON_STRING = "packet size=4096;user id=omsuser;persist security info=False;Enlist=False;Pooling=True;Connect Timeout=600;Application Name=PYXIS;Min Pool Size=2";
        public const string cSubsectionIDadder = "Sub";
        /// <summary>
        /// A Sub section uses type code 9 and phase configuration 7. PhaseLetterToNumber also
        /// returns "7", for "ABC" and for any unrecognised input.
        /// </summary>
        public const int cSubsectiontype = 9;
        public const int cSubsectionphaseconfiguration = 7;
        /// <summary>
        /// This marker stands in the prior-section position for a Sub section, in place of a real
        /// upstream section ID.
        /// </summary>
        public const string cSubpriorsectionidentifier = "ROOT";

        public const string cPC1sectionIDadder = "PC1";
        public const string cPC2sectionIDadder = "PC2";
        public const string cSC1sectionIDadder = "SC1";
        public const string cSC2sectionIDadder = "SC2";
        public const string cLdrsectionIDadder = "Ldr";
        /// <summary>
        /// Ldr is the only prefix here that maps to type code 1.
        /// </summary>
        public const int cLdrsectiontype = 1;
        public const string cRclsectionIDadder = "Rcl";
        /// <summary>
        /// Rcl, F, SEC and OCD all share type code 10, so the type code alone cannot tell these
        /// four apart; only the ID prefix does.
        /// </summary>
        public const int cRclsectiontype = 10;
        public const string cFusesectionIDadder = "F";
        public const int cFusesectiontype = 10;
        public const string cSecsectionIDadder = "SEC";
        public const int cSecsectiontype = 10;
        public const string cOCDsectionIDadder = "OCD";
        public const int cOCDsectiontype = 10;

        public const string cRegsectionIDadder = "Reg";
        /// <summary>
        /// The remaining codes are distinct: Cap 2, Reg 4, Xfmr 5, Sw 6 and Con 13.
        /// </summary>
        public const int cRegsectiontype = 4;
        public const string cCapsectionIDadder = "Cap";
        public const int cCapsectiontype = 2;
        public const string cXfmrsectionIDadder = "Xfmr";
        public const int cXfmrsectiontype = 5;
        public const string cSwitchsectionIDadder = "Sw";
        public const int cSwitchsectiontype = 6;
        public const string cConsectionIDadder = "Con";
        public const int cConsectiontype = 13;

        /// <summary>
        /// Read from APPDIR on every use, so it follows the APPDIR that OnCreate stores. APPDIR is joined
        /// without a separator, so it must already end in one. For example, "C:\App\" gives
        /// "C:\App\Setup Files\".
        /// </summary>
        public static string g_pSetupFilesDirectory => My.Settings.Default.APPDIR + "Setup Files\\";

        /// <summary>
        /// Each array lists the setting labels for one section kind, with the layer name label
        /// first and the section ID label second. The PC and SC arrays add a Section Type entry,
        /// the Sub array has a number instead of a phase configuration, and the switch array
        /// carries three extra entries.
        /// </summary>
        public static string[] g_SubArray = { "Sub Layer Name", "Sub Section ID", "Sub Number" };
        public static string[] g_PC1Array = { "PC1 Layer Name", "PC1 Section ID", "PC1 Section Type", "PC1 Phase Config" };
        public static string[] g_PC2Array = { "PC2 Layer Name", "PC2 Section ID", "PC2 Section Type", "PC2 Phase Config" };
        public static string[] g_SC1Array = { "SC1 Layer Name", "SC1 Section ID", "SC1 Section Type", "SC1 Phase Config" };
        public static string[] g_SC2Array = { "SC2 Layer Name", "SC2 Section ID", "SC2 Section Type", "SC2 Phase Config" };
        public static string[] g_LdrArray = { "Ldr Layer Name", "Ldr Section ID", "Ldr Phase Config" };
        public static string[] g_RclArray = { "Rcl Layer Name", "Rcl Section ID", "Rcl Phase Config" };
        public static string[] g_FuseArray = { "F Layer Name", "F Section ID", "F Phase Config" };
        public static string[] g_SecArray = { "Sec Layer Name", "Sec Section ID", "Sec Phase Config" };
        public static string[] g_OCDArray = { "OCD Layer Name", "OCD Section ID", "OCD Phase Config" };
        public static string[] g_RegArray = { "Reg Layer Name", "Reg Section ID", "Reg Phase Config" };
        public static string[] g_CapArray = { "Cap Layer Name", "Cap Section ID", "Cap Phase Config" };
        public static string[] g_XfmrArray = { "Xfmr Layer Name", "Xfmr Section ID", "Xfmr Phase Config" };
        /// <summary>
        /// The switch array is the longest, at six labels, because switches also record an
        /// equipment ID, a status and a schematic order.
        /// </summary>
        public static string[] g_SwitchArray = { "Sw Layer Name", "Sw Section ID", "Sw Phase Config", "Sw Equipment ID", "Sw Status", "Sw Schematic Order" };
        public static string[] g_ConArray = { "Con Layer Name", "Con Section ID", "Con Phase Config" };

        /// <summary>
        /// Index 0 is an empty string, so the named equipment kinds occupy indexes 1 to 11; for
        /// example, index 5 is "Transformer" and index 10 is "Overcurrent Device".
        /// </summary>
        public static string[] g_EquipArray = {"","Overhead Conductor","Underground Conductor","Zsm Impedance","Zabc Impedance"
        ,"Transformer","Regulator","Load Mix","Construction Type","Load Zone","Overcurrent Device","Protected Device"};
        /// <summary>
        /// Index 0 is "None", so the real device groups run from 1 ("Source") to 7 ("Circuit
        /// Breaker").
        /// </summary>
        public static string[] g_EquipDeviceGroup = {"None","Source","Bay","OCR","Recloser","Fuse","Sectionalizer","Circuit Breaker"};

        /// <summary>
        /// OnCreate sets g_pApp, and every method that touches ArcMap reads through it, so OnCreate
        /// must run before any of them.
        /// </summary>
        public static IApplication g_pApp;
        /// <summary>
        /// Most helpers overwrite g_pMxDoc and g_pMap on each call, so these two fields follow the
        /// focus map at the time of the most recent call.
        /// </summary>
        public static IMxDocument g_pMxDoc;
        public static IMap g_pMap;
        /// <summary>
        /// GeometricNetworkRef assigns this field. SetJunctionFlagOnSelectedPoints and
        /// TraceDownstream read it for the snap tolerance, the flags and the result selection, so
        /// GeometricNetworkRef must run before either of them.
        /// </summary>
        public static INetworkAnalysisExt g_pUtilityNetworkAnalysisExt;
        /// <summary>
        /// No method in this class assigns g_pGeometricNetwork or g_pNetwork, yet the flag and
        /// trace helpers read them, so both must hold the active network before those helpers are
        /// called.
        /// </summary>
        public static IGeometricNetwork g_pGeometricNetwork;
        public static INetwork g_pNetwork;

        /// <summary>
        /// LayerNotFound and FeatureNotSelected both write these fields. Each call overwrites the
        /// message, title and style, and g_pNoValue keeps the button pressed last.
        /// </summary>
        public static string g_pMessage;
        public static string g_pTitle;
        public static Microsoft.VisualBasic.MsgBoxStyle g_pStyle;
        public static Microsoft.VisualBasic.MsgBoxResult g_pNoValue;
        /// <summary>
        /// Both paths are built once, when the class is first used, under the per-user application
        /// data folder that Windows Forms derives from the company, product and version.
        /// </summary>
        public static string SYSTEMS_TO_UPDATE_XML = System.IO.Path.Combine(System.Windows.Forms.Application.UserAppDataPath, "Systems_To_Be_Updated.xml");
        public static string PHASE_TRANSLATION_XML = System.IO.Path.Combine(System.Windows.Forms.Application.UserAppDataPath, "PhaseTranslation.xml");

        /// <summary>
        /// Returns the phase number as a string: single phases map to 1–3, pairs to 4–6 and all
        /// three to 7. Matching is exact and case-sensitive, so "a", "BA", "" and null all fall to
        /// the default and give "7".
        /// </summary>
        public static string PhaseLetterToNumber(string LetterPhase)
        {
            switch (LetterPhase)
            {
                case "A":
                    return "1";
                case "B":
                    return "2";
                case "C":
                    return "3";
                case "AB":
                    return "4";
                case "AC":
                    return "5";
                case "BC":
                    return "6";
                case "ABC":
                    return "7";
                default:
                    return "7";
            }
        }

        #region 'Get the Cached Geometric Network
        /// <summary>
        /// Finds the utility network analysis extension by its ProgID and stores it in
        /// g_pUtilityNetworkAnalysisExt as a side effect, then returns that extension's current
        /// network. The returned value is not written to g_pGeometricNetwork; the caller has to do
        /// that.
        /// </summary>
        public static IGeometricNetwork GeometricNetworkRef()
        {
            UID pUID = new UIDClass();
            pUID.Value = "esricore.UtilityNetworkAnalysisExt";
            g_pUtilityNetworkAnalysisExt = (INetworkAnalysisExt)g_pApp.FindExtensionByCLSID(pUID);
            IGeometricNetwork pGeometricNetwork = g_pUtilityNetworkAnalysisExt.CurrentNetwork;
            return pGeometricNetwork;
        }
        #endregion
        #region 'Set The Symbol For Flags
        /// <summary>
        /// Builds a new symbol on every call: a 10-point green square (RGB 0, 255, 0) with no
        /// outline. SetJunctionFlagOnSelectedPoints calls it once for each flag it adds.
        /// </summary>
        public static ISimpleMarkerSymbol FlagSymbol()
        {
            IRgbColor pColor = null;
            ISimpleMarkerSymbol pMarkerSymbol = null;
            pColor = new RgbColorClass();
            pColor.Red = 0;
            pColor.Green = 255;
            pColor.Blue = 0;
            pMarkerSymbol = new SimpleMarkerSymbolClass();
            pMarkerSymbol.Color = pColor;
            pMarkerSymbol.Style = esriSimpleMarkerStyle.esriSMSSquare;
            pMarkerSymbol.Outline = false;
            pMarkerSymbol.Size = 10;

            ISimpleMarkerSymbol functionReturnValue = pMarkerSymbol;
            return functionReturnValue;
        }
        #endregion
        #region 'Clear Selection From a Layer
        /// <summary>
        /// Looks up ArcMap's clear-selection command by its ProgID in the command bars and runs it,
        /// which acts on the whole map rather than on one layer. There is no try block, so a failed
        /// lookup or execution reaches the caller; TraceDownstream makes this call inside its own
        /// try.
        /// </summary>
        public static void ClearSelection()
        {

            UID pUID = new UIDClass();
            pUID.Value = "esriArcMapUI.ClearSelectionCommand";
            ICommandItem pItem = g_pApp.Document.CommandBars.Find(pUID, false, false);
            pItem.Execute();

        }

        #endregion
        #region 'Clear Trace Down Results
        /// <summary>
        /// The same pull-down ProgID is used by all three clear helpers; the SubType picks the item
        /// within it. ClearFlags uses 1, ClearBarriers uses 2 and ClearResults uses 3.
        /// </summary>
        public static void ClearResults()
        {
            UID pUID = new UIDClass();
            pUID.Value = "esriEditorExt.UtilityNetworkPullDown";
            pUID.SubType = 3;
            ICommandItem pItem = g_pApp.Document.CommandBars.Find(pUID, false, false);
            pItem.Execute();

        }

        #endregion
        #region 'Clear Barriers
        public static void ClearBarriers()
        {
            UID pUID = new UIDClass();
            pUID.Value = "esriEditorExt.UtilityNetworkPullDown";
            pUID.SubType = 2;
            ICommandItem pItem = g_pApp.Document.CommandBars.Find(pUID, false, false);
            pItem.Execute();

        }

        #endregion
        #region 'Clear Flags
        public static void ClearFlags()
        {
            UID pUID = new UIDClass();
            pUID.Value = "esriEditorExt.UtilityNetworkPullDown";
            pUID.SubType = 1;
            ICommandItem pItem = g_pApp.Document.CommandBars.Find(pUID, false, false);
            pItem.Execute();

        }
        #endregion
        #region 'Get a list of the ClassIDs' 
        /// <summary>
        /// Walks the top-level layers of the focus map and records each feature layer's feature
        /// class ID. If anything throws, it shows a message and returns the single-element array
        /// [0].
        /// </summary>
        public static long[] GetClassIDs()
        {
            long[] LayerNameArray = new long[0];
            ILayer pLayer = null;
            IFeatureLayer pFeatureLayer;
            IFeatureClass pFeatureClass;
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                int I;
                for (I = 0; I <= g_pMap.LayerCount - 1; I++)
                {
                    pLayer = g_pMap.get_Layer(I);
                    if (pLayer is IFeatureLayer)
                    {
                        // The array grows to the current layer index plus one, so each ID lands in
                        // the slot matching its layer position; slots for non-feature layers keep
                        // the default 0.
                        Array.Resize(ref LayerNameArray, I + 1);
                        pFeatureLayer = (IFeatureLayer)pLayer;
                        pFeatureClass = pFeatureLayer.FeatureClass;
                        LayerNameArray[I] = pFeatureClass.FeatureClassID;
                    }
                }
                Array.Resize(ref LayerNameArray, I + 1);
                return LayerNameArray;
            }
            catch (Exception err)
            {
                MessageBox.Show("Function GetClassIDs");
            }
            Array.Resize(ref LayerNameArray, 1);
            LayerNameArray[0] = 0;
            return LayerNameArray;
        }

        #endregion

        #region 'Get a list of the ClassIDs Given Layer Names' 
        /// <summary>
        /// Adds the feature class ID of every top-level layer whose name exactly matches any entry
        /// in LayerNames. The results follow map layer order, not the order of LayerNames, and a
        /// name listed twice adds the same ID twice.
        /// </summary>
        public static long[] GetClassIDsGivenLayerNames(string[] LayerNames)
        {
            long[] LayerNameArray = new long[0];
            ILayer pLayer = null;
            IFeatureLayer pFeatureLayer;
            IFeatureClass pFeatureClass;
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                int LayerNameArrayCount = 0;
                for (int I = 0; I <= g_pMap.LayerCount - 1; I++)
                {
                    pLayer = g_pMap.get_Layer(I);
                    for (int J = 0; J <= LayerNames.Length - 1; J++)
                    {
                        if (pLayer.Name == LayerNames[J])
                        {
                            // The array grows by two for each match; the resize after the loop
                            // sets its final length.
                            Array.Resize(ref LayerNameArray, LayerNameArrayCount + 1 + 1);
                            // A layer whose name matches but is not a feature layer makes this
                            // cast throw, which sends the whole call to the catch path and returns
                            // [0].
                            pFeatureLayer = (IFeatureLayer)pLayer;
                            pFeatureClass = pFeatureLayer.FeatureClass;
                            LayerNameArray[LayerNameArrayCount] = pFeatureClass.FeatureClassID;
                            LayerNameArrayCount++;
                        }
                    }
                }
                // The final length is the match count plus one, so the last element is always 0.
                // For example, two matches give [id1, id2, 0], and no matches give [0].
                Array.Resize(ref LayerNameArray, LayerNameArrayCount + 1);
                return LayerNameArray;
            }
            catch (Exception err)
            {
                MessageBox.Show("Function GetClassIDs");
            }
            Array.Resize(ref LayerNameArray, 1);
            LayerNameArray[0] = 0;
            return LayerNameArray;
        }

        #endregion

        #region 'Get the Layer Name Given the Class ID' 
        /// <summary>
        /// Scans layers in map order and returns the name of the first layer whose feature class ID
        /// equals ClassID. It returns "" when nothing matches or when any step throws.
        /// </summary>
        public static string GetLayerNameGivenClassID(long ClassID)
        {
            string LayerName = "";
            ILayer pLayer = null;
            IFeatureLayer pFeatureLayer;
            IFeatureClass pFeatureClass;
            long pFeatureClassID;
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                for (int I = 0; I <= g_pMap.LayerCount - 1; I++)
                {
                    pLayer = g_pMap.get_Layer(I);
                    pFeatureLayer = (IFeatureLayer)pLayer;
                    pFeatureClass = pFeatureLayer.FeatureClass;
                    pFeatureClassID = pFeatureClass.FeatureClassID;
                    // This compares the int feature class ID with the long ClassID, so every value
                    // from the int range can match.
                    if (pFeatureClassID == ClassID)
                    {
                        LayerName = pLayer.Name;
                        break;
                    }
                }
                return LayerName;
            }
            catch (Exception err)
            {

                MessageBox.Show("Function GetLayerNameGivenClassID");
            }
            return "";
        }
        #endregion

        #region 'Function to get map name' 
        /// <summary>
        /// Returns the focus map's name, or "" after showing a message if anything throws. It also
        /// refreshes g_pMxDoc and g_pMap.
        /// </summary>
        public static string GetMapName()
        {
            string MapName = "";
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                MapName = g_pMap.Name;
            }
            catch (Exception err)
            {
                MessageBox.Show("Function GetMapName");
            }
            return MapName;
        }
        #endregion

        #region 'Get a list of the Layer Names' 
        /// <summary>
        /// Collects the names of the top-level feature layers in map order, skipping group layers
        /// and other non-feature layers.
        /// </summary>
        public static string[] GetLayerNames()
        {
            string[] LayerNameArray = new string[0];
            ILayer pLayer = null;
            IFeatureLayer pFeatureLayer = default(IFeatureLayer);
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                int LayerNameArrayCount = 0;
                for (int I = 0; I <= g_pMap.LayerCount - 1; I++)
                {
                    pLayer = g_pMap.get_Layer(I);
                    if (pLayer is IFeatureLayer)
                    {
                        Array.Resize(ref LayerNameArray, LayerNameArrayCount + 1);
                        pFeatureLayer = (IFeatureLayer)pLayer;
                        LayerNameArray[LayerNameArrayCount] = pFeatureLayer.Name;
                        LayerNameArrayCount += 1;
                    }
                }
                // The final length is the count plus one, so the last entry is always null. For
                // example, layers "Poles" and "Lines" give ["Poles", "Lines", null]; on an
                // exception the result is [""].
                Array.Resize(ref LayerNameArray, LayerNameArrayCount + 1);
                return LayerNameArray;
            }
            catch (Exception err)
            {
                MessageBox.Show("Function GetLayerNames");
            }
            Array.Resize(ref LayerNameArray, 1);
            LayerNameArray[0] = "";
            return LayerNameArray;
        }
        #endregion


        #region 'Get a list of the Line Layer Names' 
        /// <summary>
        /// Lists the feature layers whose feature class geometry is polyline, line or path; point
        /// and polygon layers are skipped.
        /// </summary>
        public static string[] GetLineLayerNames()
        {
            string[] LayerNameArray = new string[0];
            ILayer pLayer = null;
            IFeatureLayer pFeatureLayer;
            esriGeometryType LayerShape;
            IFeatureClass pFeatureClass;
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                int LayerNameArrayCount = 0;
                for (int I = 0; I <= g_pMap.LayerCount - 1; I++)
                {
                    pLayer = g_pMap.get_Layer(I);
                    if (pLayer is IFeatureLayer)
                    {
                        pFeatureLayer = (IFeatureLayer)pLayer;
                        pFeatureClass = pFeatureLayer.FeatureClass;
                        LayerShape = pFeatureClass.ShapeType;
                        if (LayerShape == esriGeometryType.esriGeometryPolyline || LayerShape == esriGeometryType.esriGeometryLine || LayerShape == esriGeometryType.esriGeometryPath)
                        {
                            // The array grows by two for each match to leave spare room; the
                            // resize after the loop trims that slack.
                            Array.Resize(ref LayerNameArray, LayerNameArrayCount + 1 + 1);
                            LayerNameArray[LayerNameArrayCount] = pFeatureLayer.Name;
                            LayerNameArrayCount += 1;
                        }
                    }
                }
                // This trims to the exact count; a map with no line layers gives [""], which the
                // callers read as "none found".
                Array.Resize(ref LayerNameArray, LayerNameArrayCount);
                return LayerNameArrayCount == 0 ? new string[] { "" } : LayerNameArray;
            }
            catch (Exception err)
            {
                MessageBox.Show("Function GetLayerNames" + err.Message);
            }
            Array.Resize(ref LayerNameArray, 1);
            LayerNameArray[0] = "";
            return LayerNameArray;
        }
        #endregion


        #region 'Get a list of the Point Layer Names' 
        /// <summary>
        /// Despite its name, this selects by feature type rather than geometry: only feature
        /// classes of the simple junction type qualify. A point feature class that is not a network
        /// junction is left out.
        /// </summary>
        public static string[] GetPointLayerNames()
        {
            string[] LayerNameArray = new string[0];
            ILayer pLayer = null;
            IFeatureLayer pFeatureLayer;
            esriFeatureType LayerType;
            IFeatureClass pFeatureClass;
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                int LayerNameArrayCount = 0;
                for (int I = 0; I <= g_pMap.LayerCount - 1; I++)
                {
                    pLayer = g_pMap.get_Layer(I);
                    if (pLayer is IFeatureLayer)
                    {
                        pFeatureLayer = (IFeatureLayer)pLayer;
                        // Information.IsDBNull is true only for a DBNull value, so for a COM
                        // feature class it passes through; the null test below is what skips
                        // layers whose FeatureClass is null.
                        if (!Information.IsDBNull(pFeatureLayer.FeatureClass))
                        {
                            if (pFeatureLayer.FeatureClass != null)
                            {
                                pFeatureClass = pFeatureLayer.FeatureClass;
                                if (!Information.IsDBNull(pFeatureClass.FeatureType))
                                {
                                    LayerType = pFeatureClass.FeatureType;
                                    if (LayerType == esriFeatureType.esriFTSimpleJunction)
                                    {
                                        Array.Resize(ref LayerNameArray, LayerNameArrayCount + 1 + 1);
                                        LayerNameArray[LayerNameArrayCount] = pFeatureLayer.Name;
                                        LayerNameArrayCount += 1;
                                    }
                                }
                            }
                        }
                    }
                }
                // This trims to the exact count; with no simple junction layer the result is [""],
                // which the callers read as "none found".
                Array.Resize(ref LayerNameArray, LayerNameArrayCount);
                return LayerNameArrayCount == 0 ? new string[] { "" } : LayerNameArray;
            }
            catch (Exception err)
            {
                MessageBox.Show("Function GetLayerNames");
            }
            Array.Resize(ref LayerNameArray, 1);
            LayerNameArray[0] = "";
            return LayerNameArray;
        }
        #endregion

        #region 'Get the Layer Number for the Given the Layer Name' 
        /// <summary>
        /// Returns the top-level index of the first feature layer whose name exactly equals
        /// LayerName. This index is what the LayerNum parameters of the later helpers expect.
        /// </summary>
        public static int GetLayerNumber(string LayerName)
        {
            int I = 0;
            ILayer pLayer = null;
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                for (I = 0; I <= g_pMap.LayerCount - 1; I++)
                {
                    pLayer = g_pMap.get_Layer(I);
                    if (pLayer is IFeatureLayer)
                    {
                        if (pLayer.Name == LayerName)
                        {
                            return I;
                        }
                    }
                }
            }
            catch (Exception err)
            {
                MessageBox.Show("Function GetLayerNumber " + LayerName);
            }
            return I;
        }
        #endregion

        #region 'Get the Feature Layer for the Given Layer Name' 
        /// <summary>
        /// Returns the first top-level feature layer whose name exactly matches LayerName. Matching
        /// is by display name and is case-sensitive.
        /// </summary>
        public static IFeatureLayer GetFeatureLayer(string LayerName)
        {
            int I = 0;
            ILayer pLayer = null;
            IFeatureLayer pFeatureLayer;
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                for (I = 0; I <= g_pMap.LayerCount - 1; I++)
                {
                    pLayer = g_pMap.get_Layer(I);
                    if (pLayer is IFeatureLayer)
                    {
                        if (pLayer.Name == LayerName)
                        {
                            pFeatureLayer = (IFeatureLayer)pLayer;
                            return pFeatureLayer;
                        }
                    }
                }
            }
            catch (Exception err)
            {
                MessageBox.Show("Function GetFeatureLayer " + LayerName);
            }
            pFeatureLayer = (IFeatureLayer)pLayer;
            return pFeatureLayer;
        }
        #endregion


        #region 'Get the Object IDs for the Given Layer Number' 
        /// <summary>
        /// Replaces the layer's selection with every feature whose object ID is at least 0, then
        /// reads the object IDs back through that selection. As a side effect, the user's existing
        /// selection on this layer is lost.
        /// </summary>
        public static long[] GetLayerObjectIDs(long LayerNum)
        {
            long[] ObjectIDArray = new long[0];
            ILayer pLayer = null;
            IFeatureLayer pFeatureLayer;
            IFeatureSelection pFeatureSelection;
            IFeatureClass pFeatureClass;
            IFeatureCursor pFeatureCursor = null;
            IFeature pFeature = null;
            IQueryFilter pQueryFilter = null;
            ISelectionSet pSelectionSet;
            string pWhereClause;
            ICursor pICursor = null;
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                pLayer = g_pMap.get_Layer((int)LayerNum);
                // LayerNotFound only shows a message box and does not stop the method; a null
                // layer then fails the IFeatureLayer test, and the method ends by returning [0].
                if (pLayer == null)
                    LayerNotFound();
                if (pLayer is IFeatureLayer)
                {
                    pFeatureLayer = (IFeatureLayer)pLayer;
                    pFeatureSelection = (IFeatureSelection)pFeatureLayer;
                    pFeatureClass = pFeatureLayer.FeatureClass;
                    // The clause takes the form "<OID field> >= 0", for example "OBJECTID >= 0",
                    // which matches all stored features.
                    pWhereClause = pFeatureClass.OIDFieldName + " >= 0";
                    pQueryFilter = new QueryFilterClass();
                    pQueryFilter.WhereClause = pWhereClause;
                    // The final false argument selects every feature that matches, not just the
                    // first, and esriSelectionResultNew discards any earlier selection.
                    pFeatureSelection.SelectFeatures(pQueryFilter, esriSelectionResultEnum.esriSelectionResultNew, false);
                    pSelectionSet = pFeatureSelection.SelectionSet;
                    pICursor = (ICursor)pFeatureCursor;
                    // With a null filter, the search returns every selected row. The false
                    // argument turns off recycling, so each NextFeature call gives a separate
                    // feature object.
                    pSelectionSet.Search(null, false, out pICursor);
                    pFeatureCursor = (IFeatureCursor)pICursor;
                    int Cnt = 0;
                    pFeature = pFeatureCursor.NextFeature();
                    while (!(pFeature == null))
                    {
                        Array.Resize(ref ObjectIDArray, Cnt + 1);
                        ObjectIDArray[Cnt] = pFeature.OID;
                        pFeature = pFeatureCursor.NextFeature();
                        Cnt = Cnt + 1;
                    }
                    // The final length is the feature count plus one, so the last element is
                    // always 0. For example, OIDs 4 and 9 give [4, 9, 0].
                    Array.Resize(ref ObjectIDArray, Cnt + 1);
                    return ObjectIDArray;
                }
            }
            catch (Exception err)
            {
                MessageBox.Show("Function GetLayerObjectIDs " + g_pMap.get_Layer((int)LayerNum).Name);
            }
            Array.Resize(ref ObjectIDArray, 1);
            ObjectIDArray[0] = 0;
            return ObjectIDArray;
        }
        #endregion
        #region 'Get a list of the specified field values' 
        /// <summary>
        /// Uses the same select-all pattern as GetLayerObjectIDs and returns each feature's
        /// FieldName value as a string, in cursor order. It also replaces the layer's selection.
        /// </summary>
        public static string[] GetLayerFieldValues(long LayerNum, string FieldName)
        {
            string[] ObjectIDArray = new string[0];
            ILayer Layer;
            IFeatureLayer pFeatureLayer;
            IFeatureSelection pFeatureSelection;
            IFeatureClass pFeatureClass;
            IFeatureCursor pFeatureCursor = null;
            IFeature pFeature = null;
            IQueryFilter pQueryFilter = null;
            ISelectionSet pSelectionSet;
            string pWhereClause;
            ICursor pICursor = null;
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                Layer = g_pMap.get_Layer((int)LayerNum);
                if (Layer == null)
                    LayerNotFound();
                if (Layer is IFeatureLayer)
                {
                    pFeatureLayer = (IFeatureLayer)Layer;
                    pFeatureSelection = (IFeatureSelection)pFeatureLayer;
                    pFeatureClass = pFeatureLayer.FeatureClass;
                    pWhereClause = pFeatureClass.OIDFieldName + " >= 0";
                    pQueryFilter = new QueryFilterClass();
                    pQueryFilter.WhereClause = pWhereClause;
                    pFeatureSelection.SelectFeatures(pQueryFilter, esriSelectionResultEnum.esriSelectionResultNew, false);
                    pSelectionSet = pFeatureSelection.SelectionSet;
                    pICursor = (ICursor)pFeatureCursor;
                    pSelectionSet.Search(null, false, out pICursor);
                    pFeatureCursor = (IFeatureCursor)pICursor;
                    int Cnt = 0;
                    pFeature = pFeatureCursor.NextFeature();
                    while (!(pFeature == null))
                    {
                        Array.Resize(ref ObjectIDArray, Cnt + 1);
                        // The field index is looked up again for every feature. A DBNull value
                        // becomes "" through ToString.
                        ObjectIDArray[Cnt] = pFeature.get_Value(pFeature.Fields.FindField(FieldName)).ToString();
                        pFeature = pFeatureCursor.NextFeature();
                        Cnt = Cnt + 1;
                    }
                    // Decrementing and then resizing to Cnt + 1 leaves exactly one entry per
                    // feature. For example, 3 features give Cnt 3, then 2, then a length of 3.
                    // With no features, Cnt becomes -1 and the result is an empty array.
                    Cnt = Cnt - 1;
                    Array.Resize(ref ObjectIDArray, Cnt + 1);
                    return ObjectIDArray;
                }
            }
            catch (Exception err)
            {
                MessageBox.Show("Function GetLayerFieldValues " + g_pMap.get_Layer((int)LayerNum).Name);
            }
            Array.Resize(ref ObjectIDArray, 1);
            ObjectIDArray[0] = "0";
            return ObjectIDArray;
        }

        #endregion


        #region 'Get the Object ID for the Feature With Specified Values' 
        /// <summary>
        /// Returns the object IDs of features whose FieldName value, as a string, equals any entry
        /// in FieldValues. It replaces the layer's selection with all features while searching.
        /// </summary>
        public static long[] GetObjectIDGivenValues(long LayerNum, string FieldName, string[] FieldValues)
        {
            long[] ObjectIDArray = new long[0];
            ILayer Layer;
            IFeatureLayer pFeatureLayer;
            IFeatureSelection pFeatureSelection;
            IFeatureClass pFeatureClass;
            IFeatureCursor pFeatureCursor = null;
            IFeature pFeature = null;
            IQueryFilter pQueryFilter = null;
            ISelectionSet pSelectionSet;
            string pWhereClause;
            ICursor pICursor = null;
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                Layer = g_pMap.get_Layer((int)LayerNum);
                if (Layer == null)
                    LayerNotFound();
                if (Layer is IFeatureLayer)
                {
                    pFeatureLayer = (IFeatureLayer)Layer;
                    pFeatureSelection = (IFeatureSelection)pFeatureLayer;
                    pFeatureClass = pFeatureLayer.FeatureClass;
                    pWhereClause = pFeatureClass.OIDFieldName + " >= 0";
                    pQueryFilter = new QueryFilterClass();
                    pQueryFilter.WhereClause = pWhereClause;
                    pFeatureSelection.SelectFeatures(pQueryFilter, esriSelectionResultEnum.esriSelectionResultNew, false);
                    pSelectionSet = pFeatureSelection.SelectionSet;
                    pICursor = (ICursor)pFeatureCursor;
                    pSelectionSet.Search(null, false, out pICursor);
                    pFeatureCursor = (IFeatureCursor)pICursor;
                    int Cnt = 0;
                    pFeature = pFeatureCursor.NextFeature();
                    while (!(pFeature == null))
                    {
                        for (int I = 0; I <= FieldValues.Length - 1; I++)
                        {
                            // Comparison is exact and case-sensitive on the ToString form, so a
                            // numeric field must be matched with the same text, for example "12"
                            // rather than "12.0".
                            if (FieldValues[I] == pFeature.get_Value(pFeature.Fields.FindField(FieldName)).ToString())
                            {
                                Array.Resize(ref ObjectIDArray, Cnt + 1);
                                ObjectIDArray[Cnt] = pFeature.OID;
                                Cnt = Cnt + 1;
                                // Breaking after the first match adds each feature at most once,
                                // even if FieldValues holds duplicates.
                                break;
                            }
                        }
                        pFeature = pFeatureCursor.NextFeature();
                    }
                    // The result has exactly one entry per matched feature and is empty when
                    // nothing matches; only an exception gives [0].
                    Array.Resize(ref ObjectIDArray, Cnt);
                    return ObjectIDArray;
                }
            }
            catch (Exception err)
            {
                MessageBox.Show("Function GetObjectIDGivenValues " + g_pMap.get_Layer((int)LayerNum).Name);
            }
            Array.Resize(ref ObjectIDArray, 1);
            ObjectIDArray[0] = 0;
            return ObjectIDArray;
        }
        #endregion

        #region 'Select Multiple Values based on a layer field'
        /// <summary>
        /// Replaces the layer's selection with features whose FieldName equals any of FieldValues,
        /// by building one OR-joined where clause.
        /// </summary>
        public static void SelectMultipleFeatByFieldValues(long LayerNum, string FieldName, string[] FieldValues)
        {
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                ILayer pLayer = g_pMap.get_Layer((int)LayerNum);
                IFeatureLayer pFeatureLayer = (IFeatureLayer)pLayer;
                IFeatureSelection pFeatureSelection = (IFeatureSelection)pFeatureLayer;
                StringBuilder strWhere = new StringBuilder();

                for (int I = 0; I <= FieldValues.Length - 1; I++)
                {
                    // Each value is wrapped in single quotes, with embedded quotes doubled and
                    // null treated as empty. For example, FieldName "NAME" with values {"A",
                    // "O'B"} gives NAME = 'A' OR NAME = 'O''B'.
                    strWhere.Append(FieldName + " = " + "'" + (FieldValues[I] ?? "").Replace("'", "''") + "'");
                    if (I < (FieldValues.Length - 1))
                    {
                        strWhere.Append(" OR ");
                    }
                }
                IQueryFilter pQueryFilter = new QueryFilterClass();
                pQueryFilter.WhereClause = strWhere.ToString();
                // esriSelectionResultNew discards the previous selection, and false selects every
                // match rather than only the first.
                pFeatureSelection.SelectFeatures(pQueryFilter, esriSelectionResultEnum.esriSelectionResultNew, false);
            }
            catch (Exception err)
            {
                MessageBox.Show("Sub SelectMultipleFeatByFieldValues " + g_pMap.get_Layer((int)LayerNum).Name);
            }
        }
        #endregion

        #region 'Select One Feature By Object ID'
        /// <summary>
        /// Builds a clause such as "OBJECTID = 17" and replaces the layer's selection with it. The
        /// true argument limits the selection to one feature.
        /// </summary>
        public static void SelectOneFeatByOID(long OID, long LayerNum)
        {
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                ILayer pLayer = g_pMap.get_Layer((int)LayerNum);
                IFeatureLayer pFeatureLayer = (IFeatureLayer)pLayer;
                IFeatureSelection pFeatureSelection = (IFeatureSelection)pFeatureLayer;
                IFeatureClass pFeatureClass = pFeatureLayer.FeatureClass;
                string OIDFieldName = pFeatureClass.OIDFieldName + " = " + OID;
                IQueryFilter pQueryFilter = new QueryFilterClass();
                pQueryFilter.WhereClause = OIDFieldName;
                pFeatureSelection.SelectFeatures(pQueryFilter, esriSelectionResultEnum.esriSelectionResultNew, true);
            }
            catch (Exception err)
            {
                MessageBox.Show("Sub SelectOneFeatByOID " + g_pMap.get_Layer((int)LayerNum).Name);
            }
        }
        #endregion

        #region 'Select Multiple Features By Object IDs'
        /// <summary>
        /// Builds one OR-joined clause over the object IDs. For example, {3, 8} gives "OBJECTID = 3
        /// OR OBJECTID = 8", using the class's actual OID field name.
        /// </summary>
        public static void SelectMultipleFeatByOID(long[] OID, long LayerNum)
        {
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                ILayer pLayer = g_pMap.get_Layer((int)LayerNum);
                IFeatureLayer pFeatureLayer = (IFeatureLayer)pLayer;
                IFeatureSelection pFeatureSelection = (IFeatureSelection)pFeatureLayer;
                IFeatureClass pFeatureClass = pFeatureLayer.FeatureClass;
                string OIDFieldName = pFeatureClass.OIDFieldName;
                StringBuilder strWhere = new StringBuilder();
                for (int I = 0; I <= OID.Length - 1; I++)
                {
                    strWhere.Append(OIDFieldName + " = " + OID[I]);
                    if (I < (OID.Length - 1))
                    {
                        strWhere.Append(" OR ");
                    }
                }
                IQueryFilter pQueryFilter = new QueryFilterClass();
                pQueryFilter.WhereClause = strWhere.ToString();
                pFeatureSelection.SelectFeatures(pQueryFilter, esriSelectionResultEnum.esriSelectionResultNew, true);
            }
            catch (Exception err)
            {
                MessageBox.Show("Sub SelectMultipleFeatByOID " + g_pMap.get_Layer((int)LayerNum).Name);
            }
        }
        #endregion

        #region 'Get the number of Selected Features For Layer'
        /// <summary>
        /// Returns the size of the layer's feature selection, or 0 after showing a message if the
        /// layer index or a cast fails.
        /// </summary>
        public static long GetSelectedFeatureCount(long LayerNum)
        {
            long SelectCount = 0L;
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                ILayer pLayer = g_pMap.get_Layer((int)LayerNum);
                IFeatureLayer pFeatureLayer = (IFeatureLayer)pLayer;
                IFeatureSelection pFeatureSelection = (IFeatureSelection)pFeatureLayer;
                ISelectionSet pSelectionSet = pFeatureSelection.SelectionSet;
                SelectCount = pSelectionSet.Count;
                return SelectCount;
            }
            catch (Exception err)
            {
                MessageBox.Show("Function GetSelectedFeatureCount " + g_pMap.get_Layer((int)LayerNum).Name);
            }
            SelectCount = 0L;
            return SelectCount;
        }
        #endregion

        #region 'Get a Cursor of the Selected Features For Layer'
        /// <summary>
        /// Returns a feature cursor over the layer's current selection, or null on error. The
        /// caller iterates the cursor and owns it.
        /// </summary>
        public static IFeatureCursor GetSelectedInCursor(long LayerNum)
        {
            IFeatureCursor pFCursor = null;
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                ILayer pLayer = g_pMap.get_Layer((int)LayerNum);
                IFeatureLayer pFeatureLayer = (IFeatureLayer)pLayer;
                IFeatureSelection pFeatureSelection = (IFeatureSelection)pFeatureLayer;
                ISelectionSet pSelectionSet = pFeatureSelection.SelectionSet;
                ICursor pCursor = (ICursor)pFCursor;
                // The cursor starts out null and is replaced by the out parameter; recycling is
                // off, so the features it returns can be kept between NextFeature calls.
                pSelectionSet.Search(null, false, out pCursor);
                pFCursor = (IFeatureCursor)pCursor;
                return pFCursor;
            }
            catch (Exception err)
            {
                MessageBox.Show("Function GetSelectedInCursor" + g_pMap.get_Layer((int)LayerNum).Name);
            }
            return pFCursor;
        }
        #endregion

        #region 'Get a Cursor of the Selected Features For Layer'
        /// <summary>
        /// Reads the selection through the layer's display table rather than IFeatureSelection, and
        /// returns a plain row cursor instead of a feature cursor.
        /// </summary>
        public static ICursor GetSelectedInCursor1(long LayerNum)
        {
            ICursor pSelCursor = null;
            try
            {
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                ILayer pLayer = g_pMap.get_Layer((int)LayerNum);
                IDisplayTable pDTable = (IDisplayTable)pLayer;
                ISelectionSet pSelSet = pDTable.DisplaySelectionSet;
                pSelSet.Search(null, false, out pSelCursor);
                int pJunkInt = pSelSet.Count;
                return pSelCursor;
            }
            catch (Exception err)
            {
                MessageBox.Show("Function GetSelectedInCursor1" + g_pMap.get_Layer((int)LayerNum).Name);
            }
            return pSelCursor;
        }
        #endregion

        #region 'Get all the Edge and Junction IDs of selected Points'
        /// <summary>
        /// For each point feature from pFCursor, this snaps to the nearest network junction and, if
        /// the junction is valid, records its IDs and adds a green flag to the network extension.
        /// It needs g_pGeometricNetwork, g_pNetwork and g_pUtilityNetworkAnalysisExt to be set
        /// beforehand.
        /// </summary>
        public static long[,] SetJunctionFlagOnSelectedPoints(IFeatureCursor pFCursor)
        {
            // Row 0 holds the feature class ID, row 1 the feature ID and row 2 the sub ID, with
            // one column per junction found. The starting shape [3,1] means that when no junction
            // is found, the result is a single column of zeros.
            long[,] EIDArray = new long[3, 1];
            try
            {
                IFeature pFeature = null;
                // Get the map document and map from ArcMap
                g_pMxDoc = (IMxDocument)g_pApp.Document;
                g_pMap = g_pMxDoc.FocusMap;
                IActiveView mypActView = (IActiveView)g_pMap;
                IPointToEID pPointID = null;
                pPointID = new PointToEIDClass();
                pPointID.GeometricNetwork = g_pGeometricNetwork;
                pPointID.SourceMap = g_pMap;
                // The extension's snap tolerance is given in pixels; it is converted to map units
                // for the current view so that the snap distance follows the zoom level.
                pPointID.SnapTolerance = Pixels2MapUnits(g_pUtilityNetworkAnalysisExt.SnapTolerance, mypActView);

                INetElements pNetElements = (INetElements)g_pNetwork;
                long pDidCount = 0;
                long pNoCount = 0;
                pFeature = pFCursor.NextFeature();
                int EIDArraySize = 0;
                while (!(pFeature == null))
                {
                    int EID;
                    IPoint pPoint;
                    // The shape is cast to IPoint, so the cursor must yield point features; any
                    // other geometry throws and ends the loop through the catch.
                    pPointID.GetNearestJunction((IPoint)pFeature.ShapeCopy, out EID, out pPoint);
                    if (pNetElements.IsValidElement(EID, esriElementType.esriETJunction))
                    {
                        int tempFeatureClassID;
                        int tempFID;
                        int tempSubID;
                        pNetElements.QueryIDs(EID, esriElementType.esriETJunction, out tempFeatureClassID, out tempFID, out tempSubID);
                        // CopyArray keeps the existing values while the second dimension grows.
                        // For the first junction the size stays at [3,1]; the second makes it
                        // [3,2], and so on.
                        EIDArray = (long[,])Microsoft.VisualBasic.CompilerServices.Utils.CopyArray(EIDArray, new long[3, EIDArraySize + 1]);
                        EIDArray[0, EIDArraySize] = tempFeatureClassID;
                        EIDArray[1, EIDArraySize] = tempFID;
                        EIDArray[2, EIDArraySize] = tempSubID;
                        EIDArraySize += 1;
                        IFlagDisplay pJunctionFD = null;

                        pJunctionFD = new JunctionFlagDisplayClass();
                        pJunctionFD.FeatureClassID = tempFeatureClassID;
                        pJunctionFD.FID = tempFID;
                        pJunctionFD.SubID = tempSubID;

                        // The flag is drawn at the junction's network geometry rather than at the
                        // original point, so it appears where the snap landed.
                        pJunctionFD.Geometry = g_pGeometricNetwork.get_GeometryForJunctionEID(EID);
                        pJunctionFD.Symbol = (ISymbol)FlagSymbol();
                        IJunctionFlagDisplay pJFlag = (IJunctionFlagDisplay)pJunctionFD;
                        INetworkAnalysisExtFlags pFlagsExt = (INetworkAnalysisExtFlags)g_pUtilityNetworkAnalysisExt;
                        pFlagsExt.AddJunctionFlag(pJFlag);
                        pDidCount += 1;
                    }
                    else
                    {
                        pNoCount += 1;
                    }
                    pFeature = pFCursor.NextFeature();
                }
                if (EIDArray != null)
                    return EIDArray;
                else
                {
                    EIDArray[0, 0] = 0;
                }
            }
            catch (Exception err)
            {
                MessageBox.Show("Sub SetJunctionFlagOnPoint");
            }
            return EIDArray;
        }
        #endregion

        #region 'Trace Down Stream From Selected Features'
        /// <summary>
        /// Clears the map selection and runs a downstream trace on g_pNetwork from one junction
        /// flag per column of EidIDs, then shows the traced elements as the map selection through
        /// the extension.
        /// </summary>
        public static void TraceDownstream(long[,] EidIDs, bool WithEndPoints)
        {
            try
            {
                ClearSelection();
                ITraceFlowSolverGEN pTraceSolver2 = null;
                pTraceSolver2 = (ITraceFlowSolverGEN)new TraceFlowSolverClass();
                INetSolver pNetSolver;
                pNetSolver = (INetSolver)pTraceSolver2;
                pNetSolver.SourceNetwork = g_pNetwork;
                IJunctionFlag[] pJunctionFlags = new IJunctionFlag[0];
                // GetUpperBound(1) is the last column index, so every column becomes an origin,
                // including the single all-zero column returned when no junction was found.
                for (int I = 0; I <= EidIDs.GetUpperBound(1); I++)
                {
                    INetFlag pNetFlag = null;
                    pNetFlag = (INetFlag)new JunctionFlagClass();
                    pNetFlag.UserClassID = (int)EidIDs[0, I];
                    pNetFlag.UserID = (int)EidIDs[1, I];
                    pNetFlag.UserSubID = (int)EidIDs[2, I];
                    Array.Resize(ref pJunctionFlags, I + 1);
                    pJunctionFlags[I] = (IJunctionFlag)pNetFlag;
                }
                // Only these origins feed the solver. Flags added to the extension by
                // SetJunctionFlagOnSelectedPoints are not read here.
                pTraceSolver2.PutJunctionOrigins(ref pJunctionFlags);
                //Do not trace indeterminate flow
                pTraceSolver2.TraceIndeterminateFlow = false;
                //Get the network analysis external interface
                INetworkAnalysisExt pExt = default(INetworkAnalysisExt);
                pExt = g_pUtilityNetworkAnalysisExt;             //Get the network analysis ext flags
                INetworkAnalysisExtFlags pFlagExt;
                pFlagExt = (INetworkAnalysisExtFlags)pExt;
                //Declare an IEnumNetEID to receive the junction results
                IEnumNetEID pResults;
                IEnumNetEID pEdgeResults;
                //if WithEndPoints is true we need separate arrays with junctions as well
                IEnumNetEID pJunctionEndResults;
                IEnumNetEID pEdgeEndResults;
                pResults = null;
                pEdgeResults = null;
                //initialize section for when junctions can go as ENDs
                pJunctionEndResults = null;
                pEdgeEndResults = null;
                // With end points, FindFlowEndElements returns only the elements where downstream
                // flow ends. Without them, FindFlowElements returns every junction and edge along
                // the flow.
                if (WithEndPoints)
                {
                    // End Arrays
                    //Do the traces by getting flow elements
                    pTraceSolver2.FindFlowEndElements(esriFlowMethod.esriFMDownstream, esriFlowElements.esriFEJunctionsAndEdges, out pJunctionEndResults, out pEdgeEndResults);
                }
                else
                {
                    // NON END Results
                    //Do the traces by getting flow elements
                    pTraceSolver2.FindFlowElements(esriFlowMethod.esriFMDownstream, esriFlowElements.esriFEJunctionsAndEdges, out pResults, out pEdgeResults);
                }
                int depth;
                depth = pFlagExt.EdgeFlagCount;
                //Now get the results as a selection so that they can then be manipulated further.
                if (pTraceSolver2 == null)
                {
                    pResults = null;
                    pEdgeResults = null;
                    pJunctionEndResults = null;
                    pEdgeEndResults = null;
                    return;
                }
                INetworkAnalysisExtResults pRes;
                pRes = (INetworkAnalysisExtResults)pExt;
                bool uaRes;
                uaRes = pRes.ResultsAsSelection;
                // Create the selection set
                if (WithEndPoints)
                {
                    // Only the pair of results filled by the chosen trace is passed on; the other
                    // pair stays null.
                    pRes.CreateSelection(pJunctionEndResults, pEdgeEndResults);
                }
                else
                {
                    pRes.CreateSelection(pResults, pEdgeResults);
                }
                long selCount;
                selCount = pRes.ResultFeatureCount;
            }
            catch (Exception err)
            {
                MessageBox.Show("Sub TraceDownstream");
            }

        }
        #endregion

        #region 'Pixels To MapUnits'
        /// <summary>
        /// Converts a pixel count into map units at the current view scale: the visible map width
        /// divided by the device frame width gives the size of one pixel. For example, a 2000-unit
        /// wide view across 1000 pixels gives 2 units per pixel, so 5 pixels is 10 units.
        /// </summary>
        public static double Pixels2MapUnits(long lPixelDistance, IActiveView pActiveView)
        {
            IDisplayTransformation pDT = pActiveView.ScreenDisplay.DisplayTransformation;
            tagRECT pTagRect = pDT.DeviceFrame;
            long lPixels = pTagRect.right - pTagRect.left;
            IEnvelope pEnv = pDT.VisibleBounds;
            double lMapW = pEnv.Width;
            // The long pixel width is promoted to double here, so a zero-width frame yields
            // infinity, or NaN if the map width is also 0, rather than an exception.
            double dPixelWidth = lMapW / lPixels;
            double PMU = lPixelDistance * dPixelWidth;
            return PMU;
        }
        #endregion

        #region 'Message for data not found'
        /// <summary>
        /// Shows a modal box with only an OK button and returns the pressed button as an int;
        /// MsgBoxResult.Ok is 1.
        /// </summary>
        public static int LayerNotFound()
        {
            g_pMessage = "Sorry the layer needed for this data is not found.";
            g_pTitle = "Layer Not Found";
            g_pStyle = MsgBoxStyle.OkOnly;
            g_pNoValue = (MsgBoxResult)Interaction.MsgBox(g_pMessage, g_pStyle, g_pTitle);
            int LayerNotFoundRet = (int)g_pNoValue;
            return LayerNotFoundRet;
        }
        #endregion

        #region 'Message for feature not selected'
        /// <summary>
        /// Works like LayerNotFound and shares the same message fields, so it also overwrites
        /// g_pMessage, g_pTitle, g_pStyle and g_pNoValue.
        /// </summary>
        public static int FeatureNotSelected()
        {
            g_pMessage = "Sorry there are no features selected.";
            g_pTitle = "Feature Not Selected";
            g_pStyle = MsgBoxStyle.OkOnly;
            g_pNoValue = (MsgBoxResult)Interaction.MsgBox(g_pMessage, g_pStyle, g_pTitle);
            int FeatureNotSelectedRet = (int)g_pNoValue;
            return FeatureNotSelectedRet;
        }
        #endregion
        #region 'OnCreate'
        /// <summary>
        /// Must run before any other method that touches ArcMap. A null hook or a hook that is not
        /// an IApplication is ignored, which leaves g_pApp and g_pMxDoc unchanged.
        /// </summary>
        public static void OnCreate(System.Object hook)
        {
            if (hook != null)
            {
                if (hook is IApplication)
                {
                    //Get the references to the Arcmap and document                    
                    g_pApp = (IApplication)hook;
                    g_pMxDoc = (IMxDocument)g_pApp.Document;
                }
            }
        }
        #endregion

        /// <summary>
        /// Appends the given instance and database name to SQL_CON_STRING, with the password entry
        /// between them. The values are inserted exactly as passed, with no trimming or checks.
        /// </summary>
        public static string GetConnectionString(string _SqlInstance, string _DatabaseName)
        {
            string SqlConString = "";
            SqlConString = SQL_CON_STRING + ";data source=" + _SqlInstance + ";password=<password>;initial catalog=" + _DatabaseName;
            return SqlConString;
        }
    }
}
