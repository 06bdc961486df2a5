/*
 * Walks the user through three choices and then flips network lines so that their digitized
 * direction matches the flow direction stored in the geometric network. The user picks a point
 * layer, then one of its fields, then ticks values of that field in a tree. Each step's Next
 * button fills or unlocks the next step, and any change to an earlier choice clears the later
 * ones. The choices are kept in mSubLayer, mSubField and mSubArray. The flip run traces downstream
 * from each chosen point, reverses every selected edge whose flow is against its digitized
 * direction, and records each flipped line as "alias,OID" in ListOfFlippedLines for CSV export.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text;
using System.Windows.Forms;
using ESRI.ArcGIS.Carto;
using ESRI.ArcGIS.Editor;
using ESRI.ArcGIS.esriSystem;
using ESRI.ArcGIS.Framework;
using ESRI.ArcGIS.Geodatabase;
using ESRI.ArcGIS.Geometry;
using SYBELIA;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ESRI.ArcGIS.ArcMapUI;
using System.IO;

namespace SYBELIA
{
    [DesignerGenerated()]
    public partial class frm_FlipLines : System.Windows.Forms.Form
    {

        public frm_FlipLines()
        {
            InitializeComponent();;
        }

        //Form overrides dispose to clean up the component list.
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        //Required by the Windows Form Designer
        private System.ComponentModel.Container components = null;

        private void frm_FlipLines_Load(object sender, EventArgs e)
        {
            // The prompt only asks the user to confirm; the edit state itself is checked later in
            // FlipLinesToMatchFlow, which refuses to run outside an edit session.
            Microsoft.VisualBasic.MsgBoxResult msgResult = Interaction.MsgBox("You must be in edit mode to use the 'Flip Lines' tool. " + '\r' + "Would you like to continue", Microsoft.VisualBasic.MsgBoxStyle.YesNo, "Continue to Split Lines Tool");

            if (msgResult == Microsoft.VisualBasic.MsgBoxResult.Yes)
            {
                InitializeFlipLines();
                
            }
            else
            {
                // Answering No closes the form from inside its own Load event, so the tool never
                // shows.
                this.Close();
            }
        }

        /// <summary>
        /// Works as a second return value for HandleComplexFlipError and HandleSimpleFlipError:
        /// each helper sets it, and the flip loop reads it and resets it right after the call.
        /// </summary>
        bool mIsError = false;

        //This routine initializes the "Flip Lines" properties and control states on the tool form.
        private void InitializeFlipLines()
        {

            // Label indexes follow LabelVisible: 0 to 2 are the three step labels and 3 to 4 are
            // the progress labels, which stay hidden until a run starts.
            LabelVisible(0, 2, true);
            LabelVisible(3, 4, false);
            ComboBoxVisible(0, 1, true);
            ButtonVisible(0, 5, true);
            TreeViewVisible(0, 0, true);

            LabelEnable(0, 0, true);
            LabelEnable(1, 2, false);
            ComboBoxClear(0, 1);
            ComboBoxEnable(0, 0, true);
            ComboBoxEnable(1, 1, false);
            // All four step buttons start disabled, including the first Next; it is only enabled
            // once a layer is committed in CbSubLayer_SelectionChangeCommitted.
            ButtonEnable(0, 3, false);
            TreeViewClear(0, 0);
            TreeViewEnable(0, 0, false);

            PBSelectionFlipLines.Visible = false;            

            // Must run after ComboBoxClear(0, 1) above, which emptied CbSubLayer, so the list is
            // not filled twice on Reset.
            FillSubLayerList();
        }

        // This sub routine allows my "Reset" button to reset all controls so the process can be restarted.
        private void BtnResetSplitLines_Click(System.Object sender, System.EventArgs e)
        {
            InitializeFlipLines();
        }

        private void BtnCancelSplitLines_Click(System.Object sender, System.EventArgs e)
        {
            this.Close();
        }

        private void FillSubLayerList()
        {
            // A first element equal to "" is taken to mean no point layers. Null entries are
            // skipped, and names are added in the order returned, with no check for duplicates.
            string[] layerNames = mdl_GIS_EA_Globals.GetPointLayerNames();
            int I;
            if ((layerNames[0] != ""))
            {
                I = layerNames.GetUpperBound(0);
                CbSubLayer.BeginUpdate();
                CbSubIDField.Items.Clear();
                for (int intCounter = 0; intCounter <= I; intCounter++)
                {
                    if ((layerNames[intCounter] != null))
                    {
                        CbSubLayer.Items.Add(layerNames[intCounter]);
                    }
                }
                CbSubLayer.EndUpdate();
            }
            else
            {
                NoFeatureLayersFound();
            }
        }
        private void NoFeatureLayersFound()
        {
            Interaction.MsgBox("No Feature Layers were found.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "No Feature Layers");
        }

        /// <summary>
        /// A new layer makes the field list and the substation tree out of date. Both are cleared
        /// and locked, and only the first Next button is left enabled.
        /// </summary>
        private void CbSubLayer_SelectionChangeCommitted(object sender, System.EventArgs e)
        {
            LabelEnable(1, 2, false);
            ComboBoxClear(1, 1);
            ComboBoxEnable(1, 1, false);
            ButtonEnable(0, 0, true);
            ButtonEnable(1, 3, false);
            TreeViewClear(0, 0);
            TreeViewEnable(0, 0, false);

        }

        string mSubLayer;

        // This sub routine allows the "Next>" button to initialize the process.
        private void BtnNextSubLayer_Click(System.Object sender, System.EventArgs e)
        {
            // Text is read rather than SelectedItem, so a typed name is accepted too.
            // FillFieldList reports it if no layer in the map has that name. An empty text leaves
            // the form as it is.
            mSubLayer = CbSubLayer.Text;
            if (mSubLayer != "")
            {
                LabelEnable(1, 1, true);
                LabelEnable(2, 2, false);
                ComboBoxClear(1, 1);
                ComboBoxEnable(1, 1, true);
                ButtonEnable(1, 3, false);
                TreeViewClear(0, 0);
                TreeViewEnable(0, 0, false);
                FillFieldList();
            }
        }

        private void FillFieldList()
        {
            // The document and focus map are fetched again on every call, so the search uses
            // whatever map is active now, not one cached when the form opened.
            mdl_GIS_EA_Globals.g_pMxDoc = ((IMxDocument)(mdl_GIS_EA_Globals.g_pApp.Document));
            mdl_GIS_EA_Globals.g_pMap = mdl_GIS_EA_Globals.g_pMxDoc.FocusMap;

            ILayer pLayer;
            IFeatureLayer pFeatureLayer =null;
            // Walks the map's layers by index and stops at the first layer whose name equals
            // mSubLayer exactly (case-sensitive). If no layer matches, pFeatureLayer stays null.
            for(int intCounter =0; intCounter<= mdl_GIS_EA_Globals.g_pMap.LayerCount-1; intCounter++)
            {
                pLayer =mdl_GIS_EA_Globals.g_pMap.get_Layer(intCounter);
                if (pLayer.Name == mSubLayer)
                {
                    pFeatureLayer =((IFeatureLayer)(pLayer));                   
                    break;
                }
            }
            if (pFeatureLayer == null)
            {
                IncorrectLayerName();
            }
            else
            {
                IFeatureClass pFCls =pFeatureLayer.FeatureClass;
                IFields pFlds =pFCls.Fields;
                int ttlFieldCount = pFlds.FieldCount;

                CbSubIDField.BeginUpdate();
                CbSubIDField.Items.Clear();

                int intCounter;
                for (intCounter =0; intCounter <= ttlFieldCount-1; intCounter++)
                {
                    // Every field with a non-null name is offered. No filter is applied, so system
                    // fields such as the shape and object ID fields appear as well.
                    if (System.Convert.ToBoolean(pFlds.get_Field(intCounter).Name != null))
                    {
                        CbSubIDField.Items.Add(pFlds.get_Field(intCounter).Name);
                    }
                }

                CbSubIDField.EndUpdate();
            }
        }

        private void IncorrectLayerName()
        {
            Interaction.MsgBox("The Layer was not found.  Field options will be missing.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly, "Incorrect Layer Name");
        }

        private void CbSubIDField_SelectionChangeCommitted(object sender, System.EventArgs e)
        {
            // Picking another field invalidates the tree. The field's Next is enabled, while the
            // tree's Next and Flip Lines stay disabled until the tree is rebuilt and checked.
            LabelEnable(2, 2, false);
            ButtonEnable(1, 1, true);
            ButtonEnable(2, 3, false);
            TreeViewClear(0, 0);
            TreeViewEnable(0, 0, false);

        }

        string mSubField;
        private void BtnNextSubIDField_Click(System.Object sender, System.EventArgs e)
        {
            // Same pattern as the layer step: an empty text does nothing. Otherwise the tree label
            // and tree are enabled and then refilled from the chosen field.
            mSubField = CbSubIDField.Text;
            if (mSubField != "")
            {
                LabelEnable(2, 2, true);
                ButtonEnable(2, 3, false);
                TreeViewClear(0, 0);
                TreeViewEnable(0, 0, true);
                FillTreeViewSub();
            }
        }

        private void FillTreeViewSub()
        {
            try 
            {
                // The layer is looked up by name again. Each value returned for mSubField becomes
                // a child of one root node, in the returned order. GetCheckedSubstations reads
                // only those direct children, so the order of mSubArray follows fieldValues.
                long layerNum = mdl_GIS_EA_Globals.GetLayerNumber(mSubLayer);
                string[] fieldValues = mdl_GIS_EA_Globals.GetLayerFieldValues(layerNum, mSubField);
                // The map selection is cleared before the tree is built, so no earlier selection
                // carries into the run.
                mdl_GIS_EA_Globals.ClearSelection();
                int numOfLength = fieldValues.Length;
                TreeViewSub.Nodes.Clear();
                TreeViewSub.CheckBoxes = true;
                TreeViewSub.BeginUpdate();
                //將all station 加到root
                TreeViewSub.Nodes.Add(new TreeNode("All SUBSTATIONS"));

                //將stations 加到treelist
                for (int i = 0; i <= numOfLength - 1; i++)
                {
                    TreeViewSub.Nodes[0].Nodes.Add(new TreeNode(fieldValues[i]));
                }
                // Expanded so that every value node is visible and can be ticked without opening
                // the root.
                TreeViewSub.ExpandAll();
                TreeViewSub.EndUpdate();
            }
            catch (Exception)
            {               
                // Any failure while reading the layer or field values ends here. The tree may then
                // be empty or partly filled.
                MessageBox.Show("Error: FillTreeViewSub");
            }
        }

        private void TreeViewSubs_AfterCheck(object sender, TreeViewEventArgs e)
        {
            // Checks made from code (CheckAllChildNodes, UnCheckParentNode) arrive with
            // TreeViewAction.Unknown. Skipping them keeps this handler from re-entering itself for
            // every node it changes.
            if (e.Action != TreeViewAction.Unknown)
            {
                // Ticking the root sets every child to the same state. Unticking a child clears
                // the root. Ticking all children one by one does not tick the root.
                if (e.Node.Nodes.Count > 0)
                {
                    /* Calls the CheckAllChildsNodes, incase of Parent nodes*/
                    this.CheckAllChildNodes(e.Node, e.Node.Checked);
                }
                /* A child node that was unchecked removes the check from its parent node */
                else if (!e.Node.Checked)
                {
                    this.UnCheckParentNode(e.Node);
                }

                // Any check change disables both the tree's Next and Flip Lines, then re-enables
                // Next only if a child is checked. Example: ticking the root over 5 values gives a
                // length of 5, so Next is enabled but Flip stays off until Next is pressed again.
                ButtonEnable(2, 3, false);

                  string[] strList;
                   strList = GetCheckedSubstations();
                   if (strList.Length > 0)
                   {
                       ButtonEnable(2, 2, true);
                    }
            }
        }

        private void CheckAllChildNodes(TreeNode treeNode, bool nodeChecked)
        {
            foreach (TreeNode node in treeNode.Nodes)
            {                
                // Setting Checked from code raises AfterCheck with an Unknown action, which the
                // handler ignores, so the recursion here is the only propagation.
                node.Checked = nodeChecked;
                if (node.Nodes.Count > 0)
                {
                    // If the current node has child nodes, call the CheckAllChildsNodes method recursively.
                    this.CheckAllChildNodes(node, nodeChecked);
                }
            }
        }

        private void UnCheckParentNode(TreeNode treeNode)
        {
            TreeNode parentNode = treeNode.Parent;
            if (parentNode != null)
            {               
                // Only the immediate parent is cleared. In this two-level tree that is always the
                // root.
                parentNode.Checked = false;
            }
        }

        /// <summary>
        /// Grows the array by one for each checked child, in tree order. Example: children A, B, C
        /// with A and C checked give ["A", "C"]. With none checked the result is an empty array.
        /// </summary>
        private string[] GetCheckedSubstations()
        {
            string[] array_substations = new string[0];
            int index = 0;
            int i;
            for (i = 0; i <= this.TreeViewSub.Nodes[0].Nodes.Count - 1; i++)
            {
                if (this.TreeViewSub.Nodes[0].Nodes[i].Checked == true)
                {
                    Array.Resize(ref array_substations, index + 1);
                    array_substations[index] = this.TreeViewSub.Nodes[0].Nodes[i].Text;
                    index += 1;
                }
            }
            // This resize leaves the length at the number of checked nodes (0 when nothing is
            // checked), matching what the loop already built.
            Array.Resize(ref array_substations, index);
            return array_substations;           
        }

        string[] mSubArray;
        
        private void BtnNextTreeViewSub_Click(object sender, EventArgs e)
        {
            // Takes a snapshot of the checked values. Later check changes disable Flip Lines, so a
            // run always uses the values as they were when Next was last pressed.
            mSubArray = GetCheckedSubstations();
            // Next is only enabled while at least one child is checked, so element 0 exists here.
            if (mSubArray[0] != "")
            {
                ButtonEnable(3, 3, true);
            }
        }

        // This sub routine allows the "Flip Lines" button to flip lines downstream of the selected substations.
        private void BtnFlipLines_Click(System.Object sender, System.EventArgs e)
        {
            FlipLinesToMatchFlow();
        }

        List<string> ListOfFlippedLines;

        public void FlipLinesToMatchFlow()
        {
            // Holds the editor only while an edit operation is open, so the catch block can close
            // it. It is set back to null after the normal StopOperation.
            ESRI.ArcGIS.Editor.IEditor pOpEditor = null;
            try
            {
                this.Cursor = Cursors.WaitCursor;
                
                // These are parallel arrays: entry k of each holds the substation value, layer
                // name and OID of one edge whose EID lookup threw. errorCnt counts the valid
                // entries.
                string[] arrErrorSubstations = new string[0];
                string[] arrErrorClasses = new string[0];
                int[] arrErrorOids = new int[0];
                int errorCnt = 0;

                // Recreated on every run, so the export button writes only the lines flipped by
                // the latest run. The finally block reads its Count.
                ListOfFlippedLines = new List<string>();


                mdl_GIS_EA_Globals.g_pMxDoc = ((IMxDocument)(mdl_GIS_EA_Globals.g_pApp.Document));
                mdl_GIS_EA_Globals.g_pMap = mdl_GIS_EA_Globals.g_pMxDoc.FocusMap;
                IActiveView docActiveView = ((IActiveView)(mdl_GIS_EA_Globals.g_pMap));

                // The global network references are refreshed before any trace, because the trace
                // helpers in mdl_GIS_EA_Globals work on these shared globals.
                mdl_GIS_EA_Globals.g_pGeometricNetwork = mdl_GIS_EA_Globals.GeometricNetworkRef();
                mdl_GIS_EA_Globals.g_pNetwork = mdl_GIS_EA_Globals.g_pGeometricNetwork.Network;

                // Selection, results, barriers and flags are all cleared so that the first trace
                // starts from an empty state.
                mdl_GIS_EA_Globals.ClearSelection();
                mdl_GIS_EA_Globals.ClearResults();
                mdl_GIS_EA_Globals.ClearBarriers();
                mdl_GIS_EA_Globals.ClearFlags();

                //Get the editor extension
                long layerNum = 0;
                string strField = null;
                string[] strVals = null;
                UID uid = new UIDClass();
                uid.Value = "esriEditor.Editor";

                ESRI.ArcGIS.Editor.IEditor pEditor;
                // Looks up the Editor extension by its ProgID. When no edit session is active only
                // a message is shown, and the finally block still resets the form.
                pEditor = (ESRI.ArcGIS.Editor.IEditor)(mdl_GIS_EA_Globals.g_pApp.FindExtensionByCLSID(uid));
                if (pEditor.EditState != ESRI.ArcGIS.Editor.esriEditState.esriStateEditing)
                {
                    MessageBox.Show("You must be in editing mode to run this tool.");
                }
                else
                {
                    //Display Progress Controls
                    LabelVisible(3, 4, true);
                    // Update() repaints the label at once, because the loop below runs on the UI
                    // thread and no messages are pumped while it works.
                    LblSubTracker.Text = "......";
                    LblSubTracker.Update();

                    LblSelectionTracker.Text = "......";
                    LblSelectionTracker.Update();
                    PBSelectionFlipLines.Visible = true;

                    //Get selected stations and oid
                    layerNum = mdl_GIS_EA_Globals.GetLayerNumber(mSubLayer);
                    strField = mSubField;
                    strVals = mSubArray;

                    if (strVals.Length != 0)
                    {
                        // Converts the checked values to object IDs. The loop below labels oids[i]
                        // with mSubArray[i], so the two arrays are read index by index.
                        long[] oids = mdl_GIS_EA_Globals.GetObjectIDGivenValues(layerNum, strField, strVals);

                        mdl_GIS_EA_Globals.ClearSelection();

                        //Start Edit Operation
                        pEditor.StopOperation("Stop");
                        // Any operation still open is stopped before a new one starts. Every store
                        // in this run then belongs to the single operation that is closed after
                        // the loop.
                        pEditor.StartOperation();
                        pOpEditor = pEditor;


                        //Setup counter of updated lines
                        int cntr = 0;

                        //Loop thru stations
                        for (int i = 0; i <= oids.Length - 1; i++)
                        {
                            //Select one feature given a oid and return layer
                            mdl_GIS_EA_Globals.SelectOneFeatByOID(oids[i], layerNum);

                            //Set JunctionFlags on Selected Point features
                            IFeatureCursor fCursor = ((IFeatureCursor)(mdl_GIS_EA_Globals.GetSelectedInCursor1(layerNum)));
                            // The 1×1 array created here is replaced at once by the helper's
                            // result. A zero in cell [0, 0] means the trace is skipped for this
                            // substation.
                            long[,] lastArr = new long[1, 1];
                            lastArr = mdl_GIS_EA_Globals.SetJunctionFlagOnSelectedPoints(fCursor);

                            if (System.Convert.ToBoolean(lastArr[0, 0] != 0))
                            {
                                //Trace Downstream
                                mdl_GIS_EA_Globals.TraceDownstream(lastArr, false);
                            }

                            // Shows which substation is being processed, as a 1-based position out
                            // of oids.Length, using the value from mSubArray.
                            LblSubTracker.Text = "Processing " + (i + 1) + " of " + oids.Length + " Substations [" + mSubArray[i] + "] ...";
                            LblSubTracker.Update();


                            //Count All Selected Line Features From Trace
                            if (mdl_GIS_EA_Globals.g_pMap.SelectionCount == 0)
                            {
                                MessageBox.Show("Nothing Selected.");
                                // The run goes on with the next substation; the operation is closed
                                // and the count shown after the loop.
                                if (Marshal.IsComObject(fCursor)) Marshal.ReleaseComObject(fCursor);
                                continue;
                            }

                            //Setup counter for progress bar refresh
                            int intCounter = 0;
                            // The bar is sized to the map's selection count, which is at least 1
                            // here because zero was handled above, so Value = 1 is within range.
                            // Example: 40 selected features means the bar starts at 1, and
                            // PerformStep stops at 40.
                            PBSelectionFlipLines.Style = ProgressBarStyle.Continuous;
                            PBSelectionFlipLines.Minimum = 0;
                            PBSelectionFlipLines.Maximum = mdl_GIS_EA_Globals.g_pMap.SelectionCount;
                            PBSelectionFlipLines.Value = 1;
                            PBSelectionFlipLines.Step = 1;

                            //flip all traced features that have selected flow
                            int intCounterProgress = 0;

                            // Enumerates every selected feature in the map. Features that are not
                            // edges are still counted and stepped past, but they are never
                            // flipped.
                            IEnumFeature pSelEnumFeat = ((IEnumFeature)(mdl_GIS_EA_Globals.g_pMap.FeatureSelection));
                            IFeature feat = pSelEnumFeat.Next();

                            while (!((feat == null )))
                            {                                
                                // The text is rebuilt for every feature but repainted only on
                                // features 1, 51, 101 and so on, which keeps repaint cost low on
                                // large traces.
                                LblSelectionTracker.Text = "Analyzing " + (intCounterProgress + 1) + " of " + mdl_GIS_EA_Globals.g_pMap.SelectionCount + " selected features >  " + cntr + " lines flipped.";

                                //Update the selection tracker            
                                if ((intCounterProgress % 50) == 0)
                                {
                                    LblSelectionTracker.Update();
                                }

                                if ((feat is IEdgeFeature))
                                {
                                    INetworkFeature netFeat = ((INetworkFeature)(feat));
                                    IGeometricNetwork pGeomNet = netFeat.GeometricNetwork;
                                    IUtilityNetwork2 pUTN = ((IUtilityNetwork2)(pGeomNet.Network));

                                    IPolyline netline = ((IPolyline)(feat.ShapeCopy));

                                    // -1101 stands for "no EID found". It stays in place when the
                                    // helper throws, and then the feature is neither tested nor
                                    // flipped.
                                    long EID = -1101;
                                    if ((netFeat is IComplexNetworkFeature))
                                    {
                                        // For a complex edge, only the sub-edge that holds the
                                        // polyline's from point is tested for flow. If it runs
                                        // against flow, the whole feature is reversed.
                                        EID = HandleComplexFlipError(netFeat, netline.FromPoint);
                                        if ((mIsError))
                                        {
                                            // Each array grows to errorCnt + 2, one slot more than
                                            // needed, and is cut to errorCnt after the loop.
                                            // Example: the first error grows them to length 2 and
                                            // fills slot 0; after the loop they are cut to length
                                            // 1.
                                            System.Array.Resize(ref arrErrorSubstations, errorCnt + 1 + 1);
                                            System.Array.Resize(ref arrErrorClasses, errorCnt + 1 + 1);
                                            System.Array.Resize(ref arrErrorOids, errorCnt + 1 + 1);
                                            arrErrorSubstations[errorCnt] = mSubArray[i];
                                            arrErrorClasses[errorCnt] = mdl_GIS_EA_Globals.GetLayerNameGivenClassID(feat.Class.ObjectClassID);
                                            arrErrorOids[errorCnt] = feat.OID;
                                            errorCnt += 1;
                                            // Reset here as well as inside the helpers, so a stale
                                            // flag cannot mark the next feature as an error.
                                            mIsError = false;
                                        }
                                    }
                                    else if ((netFeat is ISimpleEdgeFeature))
                                    {
                                        EID = HandleSimpleFlipError(netFeat);
                                        if ((mIsError))
                                        {
                                            System.Array.Resize(ref arrErrorSubstations, errorCnt + 1 + 1);
                                            System.Array.Resize(ref arrErrorClasses, errorCnt + 1 + 1);
                                            System.Array.Resize(ref arrErrorOids, errorCnt + 1 + 1);
                                            arrErrorSubstations[errorCnt] = mSubArray[i];
                                            arrErrorClasses[errorCnt] = mdl_GIS_EA_Globals.GetLayerNameGivenClassID(feat.Class.ObjectClassID);
                                            arrErrorOids[errorCnt] = feat.OID;
                                            errorCnt += 1;
                                            mIsError = false;
                                        }
                                    }
                                    if ((!(EID == -1101)))
                                    {
                                        // Only edges whose flow is against their digitized
                                        // direction are flipped. Edges with flow or with
                                        // undetermined flow are left as they are.
                                        if ((pUTN.GetFlowDirection(((int)(EID))) == ESRI.ArcGIS.Geodatabase.esriFlowDirection.esriFDAgainstFlow))
                                        {
                                            // The geometry is reversed on a fresh copy, assigned
                                            // back, and then Store() saves it inside the open edit
                                            // operation.
                                            netline = ((IPolyline)(feat.ShapeCopy));
                                            netline.ReverseOrientation();
                                            feat.Shape = netline;
                                            feat.Store();

                                            // Each entry becomes one line of the exported CSV:
                                            // layer alias, then object ID.
                                            ListOfFlippedLines.Add(feat.Class.AliasName + "," + feat.OID.ToString().ToString());

                                            if ((netFeat is IComplexNetworkFeature))
                                            {
                                                // A flipped complex feature can hold several edge
                                                // elements. Each is fetched and marked with-flow, so
                                                // its stored flow agrees with the reversed geometry.
                                                // Example: 3 elements means Next returns e1, then
                                                // the loop sets e1, e2 and e3.
                                                INetElements pNetEle = (INetElements)pGeomNet.Network;
                                                IEnumNetEID pEnumNetEID = pNetEle.GetEIDs(feat.Class.ObjectClassID, feat.OID, esriElementType.esriETEdge);
                                                pEnumNetEID.Reset();

                                                EID = pEnumNetEID.Next();
                                                for (int j = 1; j <= pEnumNetEID.Count;j ++ )
                                                {
                                                    pUTN.SetFlowDirection(((int)(EID)), ESRI.ArcGIS.Geodatabase.esriFlowDirection.esriFDWithFlow);
                                                    EID = pEnumNetEID.Next();
                                                }
                                            }
                                            else if ((netFeat is ISimpleEdgeFeature))
                                            {
                                                ISimpleEdgeFeature edgeFeature = ((ISimpleEdgeFeature)(netFeat));
                                                // A simple edge has a single EID, which is set to
                                                // with-flow directly.
                                                EID = edgeFeature.EID;
                                                pUTN.SetFlowDirection(((int)(EID)), ESRI.ArcGIS.Geodatabase.esriFlowDirection.esriFDWithFlow);
                                            }

                                            // Counts flipped features across all substations in
                                            // this run. The total appears in the tracker label and
                                            // in the final message.
                                            cntr += 1;
                                        }
                                    }
                                }

                                intCounterProgress += 1;
                                //Update Progress Bar
                                PBSelectionFlipLines.PerformStep();

                                //Update Progress Bar
                                intCounter += 1;
                                // The bar is redrawn every 100 features, on top of the stepping
                                // done for each feature.
                                if ((intCounter == 100))
                                {
                                    PBSelectionFlipLines.Refresh();
                                    intCounter = 0;
                                }

                                feat = pSelEnumFeat.Next();
                            }

                            // Clearing after each substation keeps one substation's trace results
                            // and flags from feeding the next trace.
                            mdl_GIS_EA_Globals.ClearSelection();
                            mdl_GIS_EA_Globals.ClearResults();
                            mdl_GIS_EA_Globals.ClearBarriers();
                            mdl_GIS_EA_Globals.ClearFlags();
                            // The COM enumerator and cursor are released on each pass so that none
                            // pile up across substations (only COM objects can be released).
                            if (Marshal.IsComObject(pSelEnumFeat)) Marshal.ReleaseComObject(pSelEnumFeat);
                            if (Marshal.IsComObject(fCursor)) Marshal.ReleaseComObject(fCursor);
                        }

                        //Stop Edit Operation
                        pEditor.StopOperation("Flip Lines To Match Flow");
                        pOpEditor = null;
                        Interaction.MsgBox(cntr + " features flipped." + '\r' + '\r' + "Don't forget to save your edits!", MsgBoxStyle.OkOnly, "Flip Lines To Match Flow");
                        // The arrays are trimmed to errorCnt so that only filled slots are listed.
                        // Each skipped edge appears as "substation; layer; OID".
                        if (errorCnt > 0)
                        {
                            System.Array.Resize(ref arrErrorSubstations, errorCnt);
                            System.Array.Resize(ref arrErrorClasses, errorCnt);
                            System.Array.Resize(ref arrErrorOids, errorCnt);

                            string err = "The following lines returned errors and were subsequently skipped:" + '\r' + '\r' + "SUBSTATION; LAYER; OID" + '\r';
                            StringBuilder strCollection = new StringBuilder();
                            for (int j = 0; j <= errorCnt - 1; j++)
                            {
                                strCollection.Append(arrErrorSubstations[j] + "; " + arrErrorClasses[j] + "; " + arrErrorOids[j].ToString() + '\r');
                            }
                            string strAdd = strCollection.ToString();
                            Interaction.MsgBox(err + strAdd, MsgBoxStyle.OkOnly, "Error List");
                        }
                        // Redraws the active view so that the reversed lines show at once.
                        mdl_GIS_EA_Globals.g_pMxDoc.ActiveView.Refresh();
                        
                        GC.Collect();
                    }
                }

            }
            catch (Exception ex)
            {
                // The lines flipped before the failure stay flipped (and listed for export), so
                // their operation is closed and their count shown.
                if (pOpEditor != null) pOpEditor.StopOperation("Flip Lines To Match Flow");
                // The count comes from ListOfFlippedLines, because cntr is out of scope here; it
                // includes lines flipped before the failure.
                MessageBox.Show("Error: Flip Lines" + ex.Message + '\r' + '\r' + ListOfFlippedLines.Count + " features flipped.");}
            finally
            {
                // Runs on every path, including the not-editing case. There the list was just
                // recreated empty, so the export button stays hidden.
                this.Cursor = Cursors.Arrow;
                LabelVisible(3, 4, false);
                PBSelectionFlipLines.Visible = false;
                GC.Collect();
                if (ListOfFlippedLines.Count > 0)
                {
                    button1.Visible = true;
                }
                else
                {
                    button1.Visible = false;
                }
            }
        }
        
        /// <summary>
        /// Asks the complex feature for the EID of the edge element at the given point. If that
        /// call throws, mIsError is set and -1101 is returned.
        /// </summary>
        private long HandleComplexFlipError(INetworkFeature NetFeature, IPoint _fromPoint)
        {
            long EIDToReturn = -1101;
            mIsError = false;
            try
            {
                
                IComplexNetworkFeature cnFeature = (IComplexNetworkFeature)NetFeature;
                EIDToReturn = cnFeature.FindEdgeEID(_fromPoint);
            }
            catch (Exception)
            {
                mIsError = true;
            }
            return EIDToReturn;
        }

        /// <summary>
        /// Reads the simple edge's single EID. If that read throws, mIsError is set and -1101 is
        /// returned.
        /// </summary>
        private long HandleSimpleFlipError(INetworkFeature NetFeature)
        {
            long EIDToReturn = -1101;
            mIsError = false;
            try
            {
                ISimpleEdgeFeature smplFeature = (ISimpleEdgeFeature)NetFeature;
                EIDToReturn = smplFeature.EID;
            }
            catch (Exception)
            {
                mIsError = true;
            }
            return EIDToReturn;
        }

        /// <summary>
        /// This sub routine disables a list of labels by specifying the first and last controls in the list.
        /// </summary>
        /// <param name="First">first label number in order of layout</param>
        /// <param name="Last">last label number in order of layout</param>
        /// <param name="DoEnable">true or false to enable or disable the specified list of labels</param>
        /// <remarks>Parameters</remarks>
        private void LabelEnable(int First, int Last, bool DoEnable)
        {
            // Indexes 0 to 2 map to the layer, field and tree labels. First to Last is inclusive
            // and must stay within 0 to 2. When First is greater than Last, nothing changes.
            Label[] lblArray =new Label[3];
            lblArray[0] =this.LblSubLayer;
            lblArray[1] =this.LblSubIDField;
            lblArray[2] =this.LblTreeViewSub;

            for (int intCounter =First; intCounter <= Last; intCounter++)
            {
                lblArray[intCounter].Enabled =DoEnable;
            }
        }

        /// <summary>
        /// This sub routine makes labels either visible or invisible by specifying the first and last controls in the list.
        /// </summary>
        /// <param name="First">first label number in order of layout</param>
        /// <param name="Last">last label number in order of layout</param>
        /// <param name="IsVisible">true or false for visible or invisible labels in the specified list</param>
        /// <remarks>Parameters</remarks>
        private void LabelVisible(int First, int Last, bool IsVisible)
        {
            // Indexes 0 to 2 are the step labels and 3 to 4 are the two progress labels. The range
            // is inclusive and bounded by 0 to 4.
            Label[] lblArray =new Label[5];
            lblArray[0] =this.LblSubLayer;
            lblArray[1] =this.LblSubIDField;
            lblArray[2] =this.LblTreeViewSub;
            lblArray[3] =this.LblSubTracker;
            lblArray[4] =this.LblSelectionTracker;

            for (int intCounter =First; intCounter <= Last; intCounter++)
            {
                lblArray[intCounter].Visible =IsVisible;
            }
        }
        /// <summary>
        /// This sub routine changes the background color of a list of combo boxes to reflect their enable setting.
        /// </summary>
        /// <param name="First">first combo box in order of layout</param>
        /// <param name="Last">last combo box in order of layout</param>
        /// <param name="DoEnable">enable setting that selects the background color of the specified list of combo boxes</param>
        /// <remarks>Parameters</remarks>
        private void ComboBoxEnable(int First, int Last, bool DoEnable)
        {
            // Only the background colour changes (white or light grey). Enabled is never touched,
            // so a combo box shown as "disabled" can still be used.
            ComboBox[] cbxArray =new ComboBox[2] ;
            cbxArray[0] =this.CbSubLayer;
            cbxArray[1] =this.CbSubIDField;

            for (int intCounter =First; intCounter <= Last; intCounter++)
            {
                if (DoEnable ==true)
                {
                    cbxArray[intCounter].BackColor =Color.White;
                }
                else
                {
                    if (DoEnable ==false)
                    {
                        cbxArray[intCounter].BackColor =Color.LightGray;
                    }
                }
            }
        }

        //Specify the first and last combo box in a group and a boolean setting to
        //determine the visibility of the group of combo boxes.
        private void ComboBoxVisible(int First, int Last, bool IsVisible)
        {
            ComboBox[] cbxArray =new ComboBox[2] ;
            cbxArray[0] =this.CbSubLayer;
            cbxArray[1] =this.CbSubIDField;

            for (int intCounter =First; intCounter <= Last; intCounter++)
            {
                cbxArray[intCounter].Visible =IsVisible;
            }
        }

        //Specify the first and last combo box in a group and clear the combo boxes value.
        private void ComboBoxClear(int First, int Last)
        {
            // Removes both the items and the typed text. The combo box is empty until
            // FillSubLayerList or FillFieldList fills it again.
            ComboBox[] cbxArray =new ComboBox[2] ;
            cbxArray[0] =this.CbSubLayer;
            cbxArray[1] =this.CbSubIDField;

            for (int intCounter =First; intCounter <= Last; intCounter++)
            {
                cbxArray[intCounter].Items.Clear();
                cbxArray[intCounter].Text ="";
            }
        }

        //Specify the first and last button in a group and a boolean setting to determine the
        //enable property of the group of buttons.
        private void ButtonEnable(int First, int Last, bool DoEnable)
        {
            // 0 is the layer Next, 1 the field Next, 2 the tree Next and 3 Flip Lines. Reset and
            // Exit are outside this range, so they can never be disabled through it.
            Button[] btnArray =new Button[4] ;
            btnArray[0] =this.BtnNextSubLayer;
            btnArray[1] =this.BtnNextSubIDField;
            btnArray[2] =this.BtnNextTreeViewSub;           
            btnArray[3] =this.BtnFlipLines;
            
            for (int intCounter =First; intCounter <= Last; intCounter++)
            {
                btnArray[intCounter].Enabled =DoEnable;
            }
        }

        //Specify the first and last button in a group and a boolean setting to determine the
        //visibility of the group of buttons.
        private void ButtonVisible(int First, int Last, bool IsVisible)
        {
            // Same order as ButtonEnable, plus Reset at 4 and Exit at 5.
            Button[] btnArray =new Button[6] ;
            btnArray[0] =this.BtnNextSubLayer;
            btnArray[1] =this.BtnNextSubIDField;
            btnArray[2] =this.BtnNextTreeViewSub;          
            btnArray[3] =this.BtnFlipLines;            
            btnArray[4] =this.BtnResetFlipLines;
            btnArray[5] =this.BtnCancelFlipLines;
                
            for (int intCounter =First; intCounter <= Last; intCounter++)
            {
                btnArray[intCounter].Visible =IsVisible;
            }
        }

        //Specify the first and last tree view in a group and a boolean setting to determine the
        //enable property of the group of tree views.
        private void TreeViewEnable(int First, int Last, bool DoEnable)
        {
            // Only index 0 exists. Unlike ComboBoxEnable, this sets both Enabled and the
            // background colour.
            TreeView[] tvwArray =new TreeView[1] ;
            tvwArray[0] =this.TreeViewSub;
            
            for (int intCounter =First; intCounter <= Last; intCounter++)
            {
                tvwArray[intCounter].Enabled =DoEnable;
                if (DoEnable ==true)
                {
                    tvwArray[intCounter].BackColor =Color.White;
                }
                else
                {
                    if (DoEnable ==false)
                    {
                        tvwArray[intCounter].BackColor =Color.LightGray;
                    }
                }
            }
        }

        //Specify the first and last tree view in a group and a boolean setting to determine the
        //visibility of the group of tree viewss.
        private void TreeViewVisible(int First, int Last, bool IsVisible)
        {            
            TreeView[] tvwArray =new TreeView[1] ;
            tvwArray[0] =this.TreeViewSub;
            
            for (int intCounter =First; intCounter <= Last; intCounter++)
            {
                tvwArray[intCounter].Visible =IsVisible;
            }
        }

        //Specify the first and last tree view in a group and clear its nodes.
        private void TreeViewClear(int First, int Last)
        {            
            TreeView[] tvwArray =new TreeView[1];
            tvwArray[0] =this.TreeViewSub;
            
            for (int intCounter =First; intCounter <= Last; intCounter++)
            {
                // Clears every node, including the "All SUBSTATIONS" root, which FillTreeViewSub
                // recreates.
                tvwArray[intCounter].Nodes.Clear();
            }
        }

        private void button1_Click(System.Object sender, EventArgs e)
        {
            StreamWriter csvWriter;

            // Writes one line per flipped feature, with no header row. Opening the StreamWriter
            // with only a path replaces any existing content of the chosen file.
            if (SF1.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                csvWriter = new StreamWriter(SF1.FileName);
                foreach (string line in ListOfFlippedLines)
                {
                    csvWriter.WriteLine(line);
                }
                csvWriter.Flush();
                csvWriter.Close();
            }
        }
    } //form close
} //namespace close
