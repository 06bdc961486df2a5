/*
 * Runs a five-step ArcMap wizard that splits line features at point features. The user picks a
 * substation point layer, its identifying field, the substations, the line layers and the point
 * layers. Each step's Next button stores its choice in an m-prefixed field and fills and enables
 * the following step, while any change to an earlier choice clears the later steps. SplitLines
 * reads those fields and, inside one edit operation, sets a junction flag and calls the trace
 * helper for each substation, then splits every line in the chosen line layers that passes a
 * spatial relation test against a selected point of the chosen point layers. Failed splits are
 * gathered into parallel arrays, shown in the error list box and can be copied to the clipboard,
 * while index-range helpers show, hide, enable or clear groups of controls by their position in
 * fixed arrays.
 */
namespace SYBELIA
{
    using System;
    using System.Windows.Forms;
    using ESRI.ArcGIS.ArcMapUI;
    using ESRI.ArcGIS.Carto;
    using ESRI.ArcGIS.esriSystem;
    using ESRI.ArcGIS.Editor;
    using ESRI.ArcGIS.Geodatabase;
    using ESRI.ArcGIS.Framework;

    public partial class frm_SplitLines
    {
        /// <summary>
        /// Name of the substation point layer confirmed at step 1; FillFieldList looks it up by
        /// exact layer name and SplitLines resolves it to a layer number.
        /// </summary>
        private string mSubLayer;
        /// <summary>
        /// Field whose values identify substations; set at step 2, used to fill TreeViewSub and
        /// again to map the checked values back to object IDs.
        /// </summary>
        private string mSubField;
        /// <summary>
        /// Checked substation values from step 3 in tree order; SplitLines indexes it with the same
        /// counter as the object-ID array for the tracker text and the error rows.
        /// </summary>
        private string[] mSubArray;
        /// <summary>
        /// Checked line layer names from step 4; every selected point is tested against each of
        /// these layers in this order.
        /// </summary>
        private string[] mLineArray;
        /// <summary>
        /// Class IDs resolved for mLineArray; only read to stop step 4 when its first entry is 0.
        /// </summary>
        private long[] mLineClassIDArray;
        /// <summary>
        /// Checked point layer names from step 5; SplitLines walks all of them once per substation.
        /// </summary>
        private string[] mPointArray;
        /// <summary>
        /// Object ID of the line being split, kept so the error message in SplitLines can name it;
        /// reset to 0 in its finally block.
        /// </summary>
        private int mLineOID;
        /// <summary>
        /// Object ID of the point being processed, shown in the error message next to mLineOID and
        /// also reset to 0 when SplitLines ends.
        /// </summary>
        private int mPointOID;

        public frm_SplitLines()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Asks for confirmation before setting up the form; answering No closes the form from
        /// Load, so no layer list is built.
        /// </summary>
        private void frm_SplitLines_Load(object sender, EventArgs e)
        {
            if ((Microsoft.VisualBasic.Interaction.MsgBox("You must be in edit mode to use the 'Split Lines' tool. " + '\r' + "Would you like to continue", Microsoft.VisualBasic.MsgBoxStyle.YesNo, "Continue to Split Lines Tool") == Microsoft.VisualBasic.MsgBoxResult.Yes))
            {
                InitializeSplitLines();
            }
            else
            {
                this.Close();
            }
        }

        /// <summary>
        /// Returns the wizard to its first step: every step control is shown, only the first label
        /// and combo box are active, the Next and Split buttons are disabled, the trees are emptied
        /// and the progress and error widgets are hidden. Reset calls it too.
        /// </summary>
        private void InitializeSplitLines()
        {
            LabelVisible(0, 4, true);
            ComboBoxVisible(0, 1, true);
            // In ButtonVisible's array indexes 0 to 7 are every button except Continue, which is
            // index 8 and hidden on the next line.
            ButtonVisible(0, 7, true);
            ButtonVisible(8, 8, false);
            TreeViewVisible(0, 2, true);

            LabelEnable(0, 0, true);
            // Label indexes 1 to 4 are the later step headings, greyed to mark those steps as not
            // yet reached.
            LabelEnable(1, 4, false);
            // Both combo boxes are emptied before FillSubLayerList adds names, so repeated resets
            // do not stack duplicate entries.
            ComboBoxClear(0, 1);
            ComboBoxEnable(0, 0, true);
            ComboBoxEnable(1, 1, false);
            // ButtonEnable indexes 0 to 5 are the five Next buttons and Split Lines; Exit and
            // Continue keep their current state.
            ButtonEnable(0, 5, false);
            TreeViewClear(0, 2);
            TreeViewEnable(0, 2, false);
            LBErrorList.Visible = false;
            // Label indexes 5 and 6 are the two progress trackers, shown only while SplitLines
            // runs.
            LabelVisible(5, 6, false);
            PBPointSplitLines.Visible = false;

            FillSubLayerList();
        }

        private void BtnResetSplitLines_Click(object sender, EventArgs e)
        {
            InitializeSplitLines();
        }

        private void BtnCancelSplitLines_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void FillSubLayerList()
        {
            string[] lPointLayerArray = mdl_GIS_EA_Globals.GetPointLayerNames();
            // An empty first element is taken to mean there are no point layers; the same name
            // list fills the step 5 tree later.
            if ((lPointLayerArray[0] != ""))
            {
                int lArrayTop = lPointLayerArray.GetUpperBound(0);
                CbSubLayer.BeginUpdate();
                // Only the field combo is cleared here; CbSubLayer was already emptied by
                // InitializeSplitLines.
                CbSubIDField.Items.Clear();
                for (int lArrayElement = 0; lArrayElement <= lArrayTop; lArrayElement++)
                {
                    // Null entries in the returned array are skipped, so only real names reach the
                    // combo box.
                    if ((lPointLayerArray[lArrayElement] != null))
                    {
                        CbSubLayer.Items.Add(lPointLayerArray[lArrayElement]);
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
            Microsoft.VisualBasic.Interaction.MsgBox("No Feature Layers were found.", (Microsoft.VisualBasic.MsgBoxStyle)(Microsoft.VisualBasic.MsgBoxStyle.OkOnly | Microsoft.VisualBasic.MsgBoxStyle.DefaultButton1), "No Feature Layers");
        }

        /// <summary>
        /// Changing the layer choice invalidates everything after step 1: the field list is
        /// cleared, later steps are greyed and emptied, and only the first Next button is enabled
        /// so the new name must be confirmed.
        /// </summary>
        private void CbSubLayer_SelectionChangeCommitted(object sender, EventArgs e)
        {
            LabelEnable(1, 4, false);
            ComboBoxClear(1, 1);
            ComboBoxEnable(1, 1, false);
            ButtonEnable(0, 0, true);
            ButtonEnable(1, 5, false);
            TreeViewClear(0, 2);
            TreeViewEnable(0, 2, false);
        }

        private void BtnNextSubLayer_Click(object sender, EventArgs e)
        {
            // The text is read from the combo box itself, so a typed name is accepted as well;
            // FillFieldList reports it when no map layer carries that name.
            mSubLayer = CbSubLayer.Text;
            if ((mSubLayer != ""))
            {
                LabelEnable(1, 1, true);
                LabelEnable(2, 4, false);
                ComboBoxClear(1, 1);
                ComboBoxEnable(1, 1, true);
                ButtonEnable(1, 5, false);
                TreeViewClear(0, 2);
                TreeViewEnable(0, 2, false);
                FillFieldList();
            }
        }

        /// <summary>
        /// Refreshes the global document and map references from the application, finds the layer
        /// whose name equals mSubLayer and lists every field name of its feature class in
        /// CbSubIDField.
        /// </summary>
        private void FillFieldList()
        {
            mdl_GIS_EA_Globals.g_pMxDoc = (IMxDocument)mdl_GIS_EA_Globals.g_pApp.Document;
            mdl_GIS_EA_Globals.g_pMap = mdl_GIS_EA_Globals.g_pMxDoc.FocusMap;
            ILayer lPointLayer;
            IFeatureLayer lPointFeatureLayer = null;
            // The loop breaks at the first match, so with two layers of the same name the lower
            // index wins.
            for (int i = 0; (i <= (mdl_GIS_EA_Globals.g_pMap.LayerCount - 1)); i++)
            {
                lPointLayer = mdl_GIS_EA_Globals.g_pMap.get_Layer(i);
                if ((lPointLayer.Name == mSubLayer))
                {
                    lPointFeatureLayer = (IFeatureLayer)lPointLayer;
                    break;
                }
            }

            // With no match the field list stays empty and a message is shown; the user can pick
            // another layer and press Next again.
            if ((lPointFeatureLayer == null))
            {
                IncorrectLayerName();
            }
            else
            {
                IFeatureClass lPointFeatureClass = lPointFeatureLayer.FeatureClass;
                IFields lPointFields = lPointFeatureClass.Fields;
                int lPointFieldCount = lPointFields.FieldCount;
                CbSubIDField.BeginUpdate();
                CbSubIDField.Items.Clear();
                for (int i = 0; (i <= (lPointFieldCount - 1)); i++)
                {
                    if ((lPointFields.get_Field(i).Name != null))
                    {
                        CbSubIDField.Items.Add(lPointFields.get_Field(i).Name);
                    }
                }
                CbSubIDField.EndUpdate();
            }
        }

        private void IncorrectLayerName()
        {
            Microsoft.VisualBasic.Interaction.MsgBox("The Layer was not found.  Field options will be missing.", (Microsoft.VisualBasic.MsgBoxStyle)(Microsoft.VisualBasic.MsgBoxStyle.OkOnly | Microsoft.VisualBasic.MsgBoxStyle.DefaultButton1), "Incorrect Layer Name");
        }

        /// <summary>
        /// A new field choice greys steps 3 to 5, empties all trees and enables only the step 2
        /// Next button until the field is confirmed.
        /// </summary>
        private void CbSubIDField_SelectionChangeCommitted(object sender, EventArgs e)
        {
            LabelEnable(2, 4, false);
            ButtonEnable(1, 1, true);
            ButtonEnable(2, 5, false);
            TreeViewClear(0, 2);
            TreeViewEnable(0, 2, false);
        }

        /// <summary>
        /// Confirms the field, opens step 3 and fills the substation tree; the line and point trees
        /// stay disabled until their own Next buttons are pressed.
        /// </summary>
        private void BtnNextSubIDField_Click(object sender, EventArgs e)
        {
            mSubField = CbSubIDField.Text;
            if ((mSubField != ""))
            {
                LabelEnable(2, 2, true);
                LabelEnable(3, 4, false);
                ButtonEnable(2, 5, false);
                TreeViewClear(0, 2);
                TreeViewEnable(0, 0, true);
                TreeViewEnable(1, 2, false);
                FillTreeViewSub();
            }
        }

        /// <summary>
        /// Builds one root node "All SUBSTATIONS" with one child per value returned for the chosen
        /// field; children keep the returned order, which is the order GetCheckedSubstations reads
        /// them back in.
        /// </summary>
        private void FillTreeViewSub()
        {
            try
            {
                long g_LayerNumber = mdl_GIS_EA_Globals.GetLayerNumber(mSubLayer);
                string[] l_LayerField = mdl_GIS_EA_Globals.GetLayerFieldValues(g_LayerNumber, mSubField);
                mdl_GIS_EA_Globals.ClearSelection();
                int UBoundField = l_LayerField.Length;
                TreeViewSub.Nodes.Clear();
                TreeViewSub.CheckBoxes = true;
                TreeViewSub.BeginUpdate();
                TreeViewSub.Nodes.Add(new TreeNode("All SUBSTATIONS"));
                // Upper bound is Length - 1, so three values give children for i = 0, 1 and 2.
                for (int i = 0; (i <= (UBoundField - 1)); i++)
                {
                    TreeViewSub.Nodes[0].Nodes.Add(new TreeNode(l_LayerField[i]));
                }
                TreeViewSub.ExpandAll();
                TreeViewSub.EndUpdate();
            }
            catch (Exception)
            {
                // Any failure while reading values or building the tree ends in this short message
                // with no details of the cause.
                MessageBox.Show("Error: FillTreeViewSub");
            }
        }

        private void TreeViewSubs_AfterCheck(object sender, TreeViewEventArgs e)
        {
            // Only user actions get through: the code below sets Checked in code, which raises
            // AfterCheck with TreeViewAction.Unknown and is ignored here, so the cascade does not
            // re-enter this handler.
            if (e.Action != TreeViewAction.Unknown)
            {
                // Checking or unchecking the root copies its state to every child; unchecking a
                // single child clears the root so it no longer reads as all selected.
                if (e.Node.Nodes.Count > 0)
                {
                    this.CheckAllChildNodes(e.Node, e.Node.Checked);
                }
                else if (e.Node.Nodes.Count == 0 && e.Node.Checked == false)
                {
                    this.UnCheckParentNode(e.Node);
                }

                // Any change to the substation choice greys labels 2 to 4, disables buttons 2 to 5
                // and empties the line and point trees; the step 3 Next button comes back only
                // while at least one child is checked.
                LabelEnable(2, 4, false);
                ButtonEnable(2, 5, false);
                TreeViewClear(1, 2);
                TreeViewEnable(1, 2, false);
                string[] lSubstations = GetCheckedSubstations();
                if ((lSubstations.Length > 0))
                {
                    ButtonEnable(2, 2, true);
                }
            }
        }

        /// <summary>
        /// Recurses through all descendants, so it handles deeper trees than the two-level ones
        /// built here.
        /// </summary>
        private void CheckAllChildNodes(TreeNode treeNode, bool nodeChecked)
        {
            foreach (TreeNode node in treeNode.Nodes)
            {
                node.Checked = nodeChecked;
                if (node.Nodes.Count > 0)
                {
                    this.CheckAllChildNodes(node, nodeChecked);
                }
            }
        }

        /// <summary>
        /// Only the direct parent is unchecked; the node must have a parent, as every child added
        /// by the Fill methods does.
        /// </summary>
        private void UnCheckParentNode(TreeNode treeNode)
        {
            TreeNode parentNode = treeNode.Parent;
            parentNode.Checked = false;
        }

        /// <summary>
        /// Collects the text of each checked child of the root, growing the result by one slot per
        /// hit; with children A, B and C where A and C are checked, j ends at 2 and the result is
        /// {A, C}. The root is never included, and the tree must already hold its root node.
        /// </summary>
        private string[] GetCheckedSubstations()
        {
            string[] l_Substatations = new string[0];
            int j = 0;
            for (int i = 0; (i <= (TreeViewSub.Nodes[0].Nodes.Count - 1)); i++)
            {
                if (TreeViewSub.Nodes[0].Nodes[i].Checked)
                {
                    Array.Resize(ref l_Substatations, j + 1);
                    l_Substatations[j] = TreeViewSub.Nodes[0].Nodes[i].Text;
                    j = (j + 1);
                }
            }

            // Trims to exactly j entries; when nothing is checked the result stays an empty array.
            Array.Resize(ref l_Substatations, j);
            return l_Substatations;
        }

        /// <summary>
        /// Stores the checked substations and opens step 4 by filling the line tree with every line
        /// layer name.
        /// </summary>
        private void BtnNextTreeViewSub_Click(object sender, EventArgs e)
        {
            mSubArray = GetCheckedSubstations();
            if ((mSubArray[0] != ""))
            {
                LabelEnable(3, 3, true);
                LabelEnable(4, 4, false);
                ButtonEnable(3, 5, false);
                TreeViewClear(1, 2);
                TreeViewEnable(1, 1, true);
                TreeViewEnable(2, 2, false);
                FillTreeViewLine();
            }
        }

        /// <summary>
        /// Lists the line layer names under an "ALL LINE LAYERS" root; when the first name is empty
        /// it reports that none were found and leaves the tree empty.
        /// </summary>
        private void FillTreeViewLine()
        {
            try
            {
                string[] l_LineLayerName = mdl_GIS_EA_Globals.GetLineLayerNames();
                mdl_GIS_EA_Globals.ClearSelection();
                if ((l_LineLayerName[0] != ""))
                {
                    int UBoundField = l_LineLayerName.Length;
                    TreeViewLine.Nodes.Clear();
                    TreeViewLine.CheckBoxes = true;
                    TreeViewLine.BeginUpdate();
                    TreeViewLine.Nodes.Add(new TreeNode("ALL LINE LAYERS"));
                    for (int i = 0; (i <= (UBoundField - 1)); i++)
                    {
                        TreeViewLine.Nodes[0].Nodes.Add(new TreeNode(l_LineLayerName[i]));
                    }
                }
                else
                {
                    NoLineLayersFound();
                    // BeginUpdate is only called in the branch above, so this early return has no
                    // EndUpdate to pair with.
                    return;
                }

                TreeViewLine.ExpandAll();
                TreeViewLine.EndUpdate();
            }
            catch (Exception)
            {
                MessageBox.Show("Error: FillTreeViewLine");
            }
        }

        private void NoLineLayersFound()
        {
            Microsoft.VisualBasic.Interaction.MsgBox("No Line Layers were found.", (Microsoft.VisualBasic.MsgBoxStyle)(Microsoft.VisualBasic.MsgBoxStyle.OkOnly | Microsoft.VisualBasic.MsgBoxStyle.DefaultButton1), "No Feature Layers");
        }

        private void TreeViewLine_AfterCheck(object sender, TreeViewEventArgs e)
        {
            if (e.Action != TreeViewAction.Unknown)
            {
                if (e.Node.Nodes.Count > 0)
                {
                    this.CheckAllChildNodes(e.Node, e.Node.Checked);
                }
                else if (e.Node.Nodes.Count == 0 && e.Node.Checked == false)
                {
                    this.UnCheckParentNode(e.Node);
                }

                // Label 4 and buttons 3 to 5 belong to step 5 and Split Lines; only the point tree
                // is emptied, and the substation choice stays as it is.
                LabelEnable(4, 4, false);
                ButtonEnable(3, 5, false);
                TreeViewClear(2, 2);
                TreeViewEnable(2, 2, false);
                string[] lLineLayers = GetCheckedLineLayers();
                if ((lLineLayers.Length > 0))
                {
                    ButtonEnable(3, 3, true);
                }
            }
        }

        private string[] GetCheckedLineLayers()
        {
            string[] l_LineLayers = new string[0];
            int j = 0;
            for (int i = 0; (i <= (TreeViewLine.Nodes[0].Nodes.Count - 1)); i++)
            {
                if (TreeViewLine.Nodes[0].Nodes[i].Checked)
                {
                    Array.Resize(ref l_LineLayers, j + 1);
                    l_LineLayers[j] = TreeViewLine.Nodes[0].Nodes[i].Text;
                    j = (j + 1);
                }
            }

            Array.Resize(ref l_LineLayers, j);
            return l_LineLayers;
        }

        private void BtnNextTreeViewLine_Click(object sender, EventArgs e)
        {
            mLineArray = GetCheckedLineLayers();
            // Class IDs are resolved for the checked line layers before moving on; a 0 as the
            // first ID ends the click without opening step 5.
            mLineClassIDArray = mdl_GIS_EA_Globals.GetClassIDsGivenLayerNames(mLineArray);
            if ((mLineClassIDArray[0] == 0))
            {
                return;
            }

            if ((mLineArray[0] != ""))
            {
                LabelEnable(4, 4, true);
                ButtonEnable(4, 5, false);
                TreeViewClear(2, 2);
                TreeViewEnable(2, 2, true);
                FillTreeViewPoint();
            }
        }

        /// <summary>
        /// Fills the step 5 tree with every point layer name under an "ALL POINT LAYERS" root,
        /// following the same pattern as FillTreeViewLine.
        /// </summary>
        private void FillTreeViewPoint()
        {
            try
            {
                string[] l_PointLayerName = mdl_GIS_EA_Globals.GetPointLayerNames();
                mdl_GIS_EA_Globals.ClearSelection();
                if ((l_PointLayerName[0] != ""))
                {
                    int UBoundField = l_PointLayerName.Length;
                    TreeViewPoint.Nodes.Clear();
                    TreeViewPoint.CheckBoxes = true;
                    TreeViewPoint.BeginUpdate();
                    TreeViewPoint.Nodes.Add(new TreeNode("ALL POINT LAYERS"));
                    for (int i = 0; (i <= (UBoundField - 1)); i++)
                    {
                        TreeViewPoint.Nodes[0].Nodes.Add(new TreeNode(l_PointLayerName[i]));
                    }
                }
                else
                {
                    NoPointLayersFound();
                    return;
                }

                TreeViewPoint.ExpandAll();
                TreeViewPoint.EndUpdate();
            }
            catch (Exception)
            {
                MessageBox.Show("Error: FillTreeViewPoint");
            }
        }

        private void NoPointLayersFound()
        {
            Microsoft.VisualBasic.Interaction.MsgBox("No Point Layers were found.", (Microsoft.VisualBasic.MsgBoxStyle)(Microsoft.VisualBasic.MsgBoxStyle.OkOnly | Microsoft.VisualBasic.MsgBoxStyle.DefaultButton1), "No Feature Layers");
        }

        private void TreeViewPoint_AfterCheck(object sender, TreeViewEventArgs e)
        {
            if (e.Action != TreeViewAction.Unknown)
            {
                if (e.Node.Nodes.Count > 0)
                {
                    this.CheckAllChildNodes(e.Node, e.Node.Checked);
                }
                else if (e.Node.Nodes.Count == 0 && e.Node.Checked == false)
                {
                    this.UnCheckParentNode(e.Node);
                }

                // Only the step 5 Next button and Split Lines depend on the point choice, so
                // nothing else is reset here.
                ButtonEnable(4, 5, false);
                string[] lPointLayers = GetCheckedPointLayers();
                if ((lPointLayers.Length > 0))
                {
                    ButtonEnable(4, 4, true);
                }
            }
        }

        private string[] GetCheckedPointLayers()
        {
            string[] l_PointLayers = new string[0];
            int j = 0;
            for (int i = 0; (i <= (TreeViewPoint.Nodes[0].Nodes.Count - 1)); i++)
            {
                if (TreeViewPoint.Nodes[0].Nodes[i].Checked)
                {
                    Array.Resize(ref l_PointLayers, j + 1);
                    l_PointLayers[j] = TreeViewPoint.Nodes[0].Nodes[i].Text;
                    j = (j + 1);
                }
            }

            Array.Resize(ref l_PointLayers, j);
            return l_PointLayers;
        }

        private void BtnNextTreeViewPoint_Click(object sender, EventArgs e)
        {
            // Split Lines is enabled only after this confirmation, so checking points alone does
            // not allow a run.
            mPointArray = GetCheckedPointLayers();
            if ((mPointArray[0] != ""))
            {
                ButtonEnable(5, 5, true);
            }
        }

        private void BtnSplitLines_Click(object sender, EventArgs e)
        {
            SplitLines();
        }

        /// <summary>
        /// Runs the split for all chosen substations inside one edit operation. For each substation
        /// object ID it selects that feature, sets a junction flag from it and, when a junction
        /// location comes back, calls the trace helper. Then, for each chosen point layer, it walks
        /// the currently selected points and splits every feature of each chosen line layer that
        /// the spatial filter finds around that point. Failed splits are recorded rather than
        /// thrown, and they are reported at the end.
        /// </summary>
        private void SplitLines()
        {
            IEditor l_OpEditor = null;
            try
            {
                // Four parallel arrays describe each failed split: entry k of each one belongs to
                // the same line, and l_ErrorCnt is the next free index.
                string[] l_ErrorSubstation = new string[0];
                string[] l_ErrorPointLayer = new string[0];
                string[] l_ErrorLineLayer = new string[0];
                int[] l_ErrorOID = new int[0];
                int l_ErrorCnt = 0;
                // Counts every line found by the filter, split or not, so the success figure shown
                // at the end is l_LineCnt minus the failures.
                int l_LineCnt = 0;

                // Wait cursor and trackers appear before the long work starts; the finally block
                // hides them again on every exit path, including the early returns below.
                this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
                LabelVisible(5, 6, true);
                LblSubTracker.Text = "......";
                LblSubTracker.Update();
                LblPointTracker.Text = "......";
                LblPointTracker.Update();
                PBPointSplitLines.Visible = true;

                // Refreshes global references from the application and resolves the geometric
                // network, then clears selection, results, barriers and flags before the first
                // substation is handled.
                mdl_GIS_EA_Globals.g_pMxDoc = (IMxDocument)mdl_GIS_EA_Globals.g_pApp.Document;
                mdl_GIS_EA_Globals.g_pMap = mdl_GIS_EA_Globals.g_pMxDoc.FocusMap;
                IActiveView l_ActiveView;
                l_ActiveView = (IActiveView)mdl_GIS_EA_Globals.g_pMap;
                mdl_GIS_EA_Globals.g_pGeometricNetwork = mdl_GIS_EA_Globals.GeometricNetworkRef();
                mdl_GIS_EA_Globals.g_pNetwork = mdl_GIS_EA_Globals.g_pGeometricNetwork.Network;
                mdl_GIS_EA_Globals.ClearSelection();
                mdl_GIS_EA_Globals.ClearResults();
                mdl_GIS_EA_Globals.ClearBarriers();
                mdl_GIS_EA_Globals.ClearFlags();

                // Finds the ArcMap editor extension by its ProgID; the run stops unless an edit
                // session is active, because the splits are made through the editor.
                UID editorUID = new UIDClass();
                editorUID.Value = "esriEditor.Editor";
                IEditor l_Editor = (IEditor)mdl_GIS_EA_Globals.g_pApp.FindExtensionByCLSID(editorUID);
                if ((l_Editor.EditState != esriEditState.esriStateEditing))
                {
                    MessageBox.Show("You must be in editing mode to run this tool.");
                    return;
                }


                long l_SubLayerNumber = mdl_GIS_EA_Globals.GetLayerNumber(mSubLayer);
                string l_SubLayerField = mSubField;
                string[] l_SubLayerFieldValues = mSubArray;
                if ((l_SubLayerFieldValues.Length == 0))
                {
                    return;
                }

                // Maps each checked value to an object ID in the substation layer; the loop below
                // indexes this array and mSubArray with the same counter.
                long[] l_SubLayerFieldValuesOID = mdl_GIS_EA_Globals.GetObjectIDGivenValues(l_SubLayerNumber, l_SubLayerField, l_SubLayerFieldValues);
                mdl_GIS_EA_Globals.ClearSelection();
                // Ends the editor's current operation and starts a new one, so every split of this
                // run belongs to a single operation that is committed once or aborted as a whole.
                l_Editor.StopOperation("Stop");
                l_Editor.StartOperation();
                // Set only after StartOperation, so the catch block aborts only an operation that
                // this method opened.
                l_OpEditor = l_Editor;
                for (int l_SubOIDCnt = 0; (l_SubOIDCnt <= (l_SubLayerFieldValuesOID.Length - 1)); l_SubOIDCnt++)
                {
                    // Selects just this substation feature and turns it into a junction flag; a
                    // zero in the first cell of the returned array skips the trace for this
                    // substation.
                    mdl_GIS_EA_Globals.SelectOneFeatByOID(l_SubLayerFieldValuesOID[l_SubOIDCnt], l_SubLayerNumber);
                    IFeatureCursor l_SubFeatCursor = (IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(l_SubLayerNumber);
                    long[,] l_JunctionXY = mdl_GIS_EA_Globals.SetJunctionFlagOnSelectedPoints(l_SubFeatCursor);
                    if ((l_JunctionXY[0, 0] != 0))
                    {
                        mdl_GIS_EA_Globals.TraceDownstream(l_JunctionXY, false);
                    }

                    LabelVisible(5, 5, true);
                    // The counter is shown 1-based, so the second of five substations reads
                    // "Processing 2 of 5 Substations".
                    LblSubTracker.Text = "Processing " + (l_SubOIDCnt + 1) + " of " + l_SubLayerFieldValuesOID.Length + " Substations [" + mSubArray[l_SubOIDCnt] + "] ...";
                    LblSubTracker.Update();

                // Still inside the substation loop: each point layer is read through its current
                // selection, so the points handled are the ones selected once this substation's
                // flag and trace step has run.
                for (int l_PointLayerCnt = 0; (l_PointLayerCnt <= (mPointArray.Length - 1)); l_PointLayerCnt++)
                {
                    long l_PointLayerNumber = mdl_GIS_EA_Globals.GetLayerNumber(mPointArray[l_PointLayerCnt]);
                    long l_SelectedPointCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(l_PointLayerNumber);
                    IFeatureCursor l_SelectedPointFeatCursor = (IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(l_PointLayerNumber);
                    IFeature l_PointFeature = l_SelectedPointFeatCursor.NextFeature();
                    LabelVisible(6, 6, true);
                    LblPointTracker.Text = "Splitting line in progress on " + (l_PointLayerCnt + 1) + " of " + mPointArray.Length + " Point Layers [" + mPointArray[l_PointLayerCnt] + "]";
                    LblPointTracker.Update();
                    int PBRedraw = 0;
                    PBPointSplitLines.Style = ProgressBarStyle.Continuous;
                    PBPointSplitLines.Minimum = 0;
                    // The selected count sets the bar's range; with 250 selected points,
                    // PerformStep moves it from 0 to 250 one point at a time.
                    PBPointSplitLines.Maximum = (int)l_SelectedPointCount;
                    PBPointSplitLines.Value = 0;
                    PBPointSplitLines.Step = 1;
                    while ((l_PointFeature != null))
                    {
                        mPointOID = l_PointFeature.OID;
                        ISpatialFilter l_SpatialFilter = null;
                        l_SpatialFilter = new SpatialFilterClass();
                        l_SpatialFilter.Geometry = l_PointFeature.Shape;
                        // The search is made against the field named SHAPE in each line class.
                        l_SpatialFilter.GeometryField = "SHAPE";
                        l_SpatialFilter.SpatialRel = esriSpatialRelEnum.esriSpatialRelRelation;
                        // DE-9IM pattern: T in the first cell requires the interiors to intersect,
                        // F in the fourth cell requires that cell to be empty, and the asterisks
                        // leave the other cells unconstrained.
                        l_SpatialFilter.SpatialRelDescription = "T**F*****";
                        for (int l_LineLayerCnt = 0; (l_LineLayerCnt <= (mLineArray.Length - 1)); l_LineLayerCnt++)
                        {
                            IFeatureLayer l_LineFeatureLayer = mdl_GIS_EA_Globals.GetFeatureLayer(mLineArray[l_LineLayerCnt]);
                            IFeatureClass l_LineFeatureClass = l_LineFeatureLayer.FeatureClass;
                            // The cursor is non-recycling (false), so each returned line is its
                            // own feature object that can be edited inside the loop.
                            IFeatureCursor l_LineSearchCursor = l_LineFeatureClass.Search(l_SpatialFilter, false);
                            IFeature l_LineFeature = l_LineSearchCursor.NextFeature();
                            while ((l_LineFeature != null))
                            {
                                mLineOID = l_LineFeature.OID;
                                IFeatureEdit l_featEdit = (IFeatureEdit)l_LineFeature;
                                // Each line is split at the point's shape; a failure comes back as
                                // true instead of an exception, so one bad line does not stop the
                                // run.
                                Boolean bError = HandleSplitError(l_featEdit, l_PointFeature);

                                if (bError)
                                {
                                    // Each error grows the arrays to l_ErrorCnt + 2, one slot more
                                    // than needed; after the first error they have length 2 with a
                                    // count of 1, and the trim after the loops cuts them to
                                    // exactly l_ErrorCnt.
                                    Array.Resize(ref l_ErrorSubstation, l_ErrorCnt + 1 + 1);
                                    Array.Resize(ref l_ErrorPointLayer, l_ErrorCnt + 1 + 1);
                                    Array.Resize(ref l_ErrorLineLayer, l_ErrorCnt + 1 + 1);
                                    Array.Resize(ref l_ErrorOID, l_ErrorCnt + 1 + 1);
                                    l_ErrorSubstation[l_ErrorCnt] = mSubArray[l_SubOIDCnt];
                                    l_ErrorPointLayer[l_ErrorCnt] = mPointArray[l_PointLayerCnt];
                                    l_ErrorLineLayer[l_ErrorCnt] = mLineArray[l_LineLayerCnt];
                                    l_ErrorOID[l_ErrorCnt] = l_LineFeature.OID;
                                    l_ErrorCnt = (l_ErrorCnt + 1);
                                }

                                l_LineCnt = (l_LineCnt + 1);
                                l_LineFeature = l_LineSearchCursor.NextFeature();
                            }

                            // Releases the COM cursor straight away rather than waiting for the
                            // garbage collector.
                            if (System.Runtime.InteropServices.Marshal.IsComObject(l_LineSearchCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(l_LineSearchCursor);
                        }

                        // The bar steps once per point but is only repainted every 100 points;
                        // with 250 points it refreshes after points 100 and 200.
                        PBPointSplitLines.PerformStep();
                        PBRedraw = (PBRedraw + 1);
                        if ((PBRedraw == 100))
                        {
                            PBPointSplitLines.Refresh();
                            PBRedraw = 0;
                        }

                        l_PointFeature = l_SelectedPointFeatCursor.NextFeature();
                    }

                    // The point cursor is released once all selected points of this layer have
                    // been processed.
                    if (System.Runtime.InteropServices.Marshal.IsComObject(l_SelectedPointFeatCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(l_SelectedPointFeatCursor);
                }

                // Selection, results, barriers and flags are cleared after each substation, so the
                // next substation does not start with any of this one's.
                mdl_GIS_EA_Globals.ClearSelection();
                mdl_GIS_EA_Globals.ClearResults();
                mdl_GIS_EA_Globals.ClearBarriers();
                mdl_GIS_EA_Globals.ClearFlags();
                // The substation cursor is released at the end of each iteration of the substation
                // loop.
                if (System.Runtime.InteropServices.Marshal.IsComObject(l_SubFeatCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(l_SubFeatCursor);
                }

                this.Cursor = System.Windows.Forms.Cursors.Arrow;
                LBErrorList.Visible = false;
                LabelVisible(5, 6, false);
                PBPointSplitLines.Visible = false;
                // Commits the run's edit operation under the name "Split"; clearing l_OpEditor
                // afterwards keeps the catch block from aborting an operation that has already
                // stopped.
                l_Editor.StopOperation("Split");
                l_OpEditor = null;
                // Trims the spare slot, so all four arrays hold exactly one entry per failure.
                Array.Resize(ref l_ErrorSubstation, l_ErrorCnt);
                Array.Resize(ref l_ErrorPointLayer, l_ErrorCnt);
                Array.Resize(ref l_ErrorLineLayer, l_ErrorCnt);
                Array.Resize(ref l_ErrorOID, l_ErrorCnt);
                if ((l_ErrorOID.Length != 0))
                {
                    // For example, 10 lines found with 2 failures gives "8 out of 10 lines
                    // successfully split."
                    if ((Microsoft.VisualBasic.Interaction.MsgBox("" + (l_LineCnt - l_ErrorOID.Length) + " out of " + l_LineCnt + " lines successfully split." + '\r' + '\r' + " Would you like to view the list of the lines that were not split", Microsoft.VisualBasic.MsgBoxStyle.YesNo, "Lines Not Split") == Microsoft.VisualBasic.MsgBoxResult.Yes))
                    {
                        LBErrorList.BeginUpdate();
                        LBErrorList.Items.Clear();
                        // The list starts with a header row and a blank row, then one "substation;
                        // point layer; line layer; OID" row per failure.
                        LBErrorList.Items.Add("SUBSTATION; POINT LAYER;  LINE LAYER; LINE OID");
                        LBErrorList.Items.Add("");
                        for (int Cnt = 0; (Cnt <= (l_ErrorOID.Length - 1)); Cnt++)
                        {
                            LBErrorList.Items.Add("" + l_ErrorSubstation[Cnt] + "; " + l_ErrorPointLayer[Cnt] + "; " + l_ErrorLineLayer[Cnt] + "; " + l_ErrorOID[Cnt] + "");
                        }

                        LBErrorList.EndUpdate();
                        // The wizard is hidden so the list can use the same area; ButtonVisible(0,
                        // 6) hides the Next buttons, Split and Reset but leaves Exit, and index 8
                        // shows Continue.
                        LabelVisible(0, 4, false);
                        ComboBoxVisible(0, 1, false);
                        ButtonVisible(0, 6, false);
                        TreeViewVisible(0, 2, false);
                        LBErrorList.Visible = true;
                        ButtonVisible(8, 8, true);
                    }
                }
                else
                {
                    // With no failures every found line counts as split, so zero lines found reads
                    // "0 out of 0".
                    Microsoft.VisualBasic.Interaction.MsgBox("" + l_LineCnt + " out of " + l_LineCnt + " lines successfully split.", (Microsoft.VisualBasic.MsgBoxStyle)(Microsoft.VisualBasic.MsgBoxStyle.OkOnly | Microsoft.VisualBasic.MsgBoxStyle.DefaultButton1), "Line Split");
                }

                // The splits remain in the edit session until the user saves them in ArcMap.
                Microsoft.VisualBasic.Interaction.MsgBox("Don't forget to save your edits!", (Microsoft.VisualBasic.MsgBoxStyle)(Microsoft.VisualBasic.MsgBoxStyle.OkOnly | Microsoft.VisualBasic.MsgBoxStyle.DefaultButton1), "Line Split");
                mdl_GIS_EA_Globals.g_pMxDoc.ActiveView.Refresh();
            }
            catch (Exception ex)
            {
                if ((l_OpEditor != null))
                {
                    // Rolls back the whole operation, so splits made before the exception are
                    // undone as well.
                    l_OpEditor.AbortOperation();
                }
                // The message adds the object IDs of the last line and point reached, which show
                // where the run stopped.
                MessageBox.Show("Error: Split Lines" + '\r' + ex.ToString() + '\r' + mLineOID + '\r' + mPointOID);
            }
            finally
            {
                // Runs on every exit, including the early returns, so the cursor, trackers and
                // progress bar are restored and the OID markers go back to 0.
                this.Cursor = System.Windows.Forms.Cursors.Arrow;
                LabelVisible(5, 6, false);
                PBPointSplitLines.Visible = false;
                mLineOID = 0;
                mPointOID = 0;
                GC.Collect();
            }
        }

        /// <summary>
        /// Tries to split the line at the point's shape and returns true when Split throws; the
        /// exception itself is discarded, so the report lists the line but not the cause.
        /// </summary>
        private Boolean HandleSplitError(IFeatureEdit FeatEdit, IFeature PointFeat)
        {
            Boolean bError = false;
            try
            {
                FeatEdit.Split(PointFeat.Shape);
            }
            catch (Exception)
            {
                bError = true;
            }

            return bError;
        }


        /// <summary>
        /// Brings the wizard controls back and hides the error list; their enabled states and
        /// contents stay as they were before the run, so the user can adjust a step and split
        /// again.
        /// </summary>
        private void BtnErrorListContinue_Click(object sender, EventArgs e)
        {
            LabelVisible(0, 4, true);
            ComboBoxVisible(0, 1, true);
            ButtonVisible(0, 7, true);
            TreeViewVisible(0, 2, true);
            LBErrorList.Visible = false;
            ButtonVisible(8, 8, false);
        }

        /// <summary>
        /// Builds the text by selecting each row in turn and reading SelectedItem, so rows come in
        /// list order, each ended by a carriage return only; the selection is cleared after each
        /// row and is empty when the copy finishes.
        /// </summary>
        private void CMS1_CopyClipboard_Click(object sender, EventArgs e)
        {
            try
            {
                // Because the clipboard is cleared first, a failure while the text is built leaves
                // it empty instead of holding older content.
                Clipboard.Clear();
                System.Text.StringBuilder clipBoardString = new System.Text.StringBuilder();
                LBErrorList.SelectionMode = SelectionMode.MultiExtended;
                for (int i = 0; (i <= (LBErrorList.Items.Count - 1)); i++)
                {
                    LBErrorList.SetSelected(i, true);
                    clipBoardString.Append(LBErrorList.SelectedItem.ToString() + '\r');
                    LBErrorList.ClearSelected();
                }

                Clipboard.SetText(clipBoardString.ToString());
            }
            catch (Exception)
            {
                MessageBox.Show("Error: CMS1_CopyClipboard_Click");
            }
        }

        /// <summary>
        /// Label indexes: 0 layer, 1 field, 2 substations, 3 line layers, 4 point layers, 5 and 6
        /// the two progress trackers; First and Last are inclusive, and a First greater than Last
        /// changes nothing.
        /// </summary>
        private void LabelEnable(int First, int Last, bool DoEnable)
        {
            var LabelArray = new Label[] { LblSubLayer, LblSubIDField, LblTreeViewSub, LblTreeViewLine, LblTreeViewPoint, LblSubTracker, LblPointTracker };
            for (int Cnt = First; (Cnt <= Last); Cnt++)
            {
                LabelArray[Cnt].Enabled = DoEnable;
            }
        }

        private void LabelVisible(int First, int Last, bool IsVisible)
        {
            var LabelArray = new Label[] { LblSubLayer, LblSubIDField, LblTreeViewSub, LblTreeViewLine, LblTreeViewPoint, LblSubTracker, LblPointTracker };
            for (int Cnt = First; (Cnt <= Last); Cnt++)
            {
                LabelArray[Cnt].Visible = IsVisible;
            }
        }

        /// <summary>
        /// Changes only the back colour, white for active and light grey for inactive; the combo
        /// boxes remain usable in both cases.
        /// </summary>
        private void ComboBoxEnable(int First, int Last, bool DoEnable)
        {
            var CbArray = new ComboBox[] { CbSubLayer, CbSubIDField };
            for (int Cnt = First; (Cnt <= Last); Cnt++)
            {
                if (DoEnable)
                {
                    CbArray[Cnt].BackColor = System.Drawing.Color.White;
                }
                else if (DoEnable == false)
                {
                    CbArray[Cnt].BackColor = System.Drawing.Color.LightGray;
                }
            }
        }

        private void ComboBoxVisible(int First, int Last, bool IsVisible)
        {
            var CbArray = new ComboBox[] { CbSubLayer, CbSubIDField };
            for (int Cnt = First; (Cnt <= Last); Cnt++)
            {
                CbArray[Cnt].Visible = IsVisible;
            }
        }

        /// <summary>
        /// Text is blanked as well, so a typed or previously chosen value does not survive the
        /// clear.
        /// </summary>
        private void ComboBoxClear(int First, int Last)
        {
            var CbArray = new ComboBox[] { CbSubLayer, CbSubIDField };
            for (int Cnt = First; (Cnt <= Last); Cnt++)
            {
                CbArray[Cnt].Items.Clear();
                CbArray[Cnt].Text = "";
            }
        }

        /// <summary>
        /// ButtonEnable indexes: 0 to 4 are the Next buttons in step order, 5 Split Lines, 6 Exit
        /// and 7 Continue.
        /// </summary>
        private void ButtonEnable(int First, int Last, bool DoEnable)
        {
            var BtnArray = new Button[] { BtnNextSubLayer, BtnNextSubIDField, BtnNextTreeViewSub, BtnNextTreeViewLine, BtnNextTreeViewPoint, BtnSplitLines, BtnCancelSplitLines, BtnErrorListContinue };
            for (int Cnt = First; (Cnt <= Last); Cnt++)
            {
                BtnArray[Cnt].Enabled = DoEnable;
            }
        }

        /// <summary>
        /// ButtonVisible uses a different order with Reset inserted: 0 to 5 match ButtonEnable, 6
        /// is Reset, 7 Exit and 8 Continue, so index 6 names a different button in each helper.
        /// </summary>
        private void ButtonVisible(int First, int Last, bool IsVisible)
        {
            var BtnArray = new Button[] { BtnNextSubLayer, BtnNextSubIDField, BtnNextTreeViewSub, BtnNextTreeViewLine, BtnNextTreeViewPoint, BtnSplitLines, BtnResetSplitLines, BtnCancelSplitLines, BtnErrorListContinue };
            for (int Cnt = First; (Cnt <= Last); Cnt++)
            {
                BtnArray[Cnt].Visible = IsVisible;
            }
        }

        /// <summary>
        /// Sets Enabled together with a matching back colour; tree indexes are 0 substations, 1
        /// line layers and 2 point layers.
        /// </summary>
        private void TreeViewEnable(int First, int Last, bool DoEnable)
        {
            var TvArray = new TreeView[] { TreeViewSub, TreeViewLine, TreeViewPoint };
            for (int Cnt = First; (Cnt <= Last); Cnt++)
            {
                TvArray[Cnt].Enabled = DoEnable;
                if (DoEnable)
                {
                    TvArray[Cnt].BackColor = System.Drawing.Color.White;
                }
                else if (DoEnable == false)
                {
                    TvArray[Cnt].BackColor = System.Drawing.Color.LightGray;
                }
            }
        }

        private void TreeViewVisible(int First, int Last, bool IsVisible)
        {
            var TvArray = new TreeView[] { TreeViewSub, TreeViewLine, TreeViewPoint };
            for (int Cnt = First; (Cnt <= Last); Cnt++)
            {
                TvArray[Cnt].Visible = IsVisible;
            }
        }

        /// <summary>
        /// Removes all nodes including the root, so a cleared tree offers nothing to check until
        /// its Fill method runs again.
        /// </summary>
        private void TreeViewClear(int First, int Last)
        {
            var TvArray = new TreeView[] { TreeViewSub, TreeViewLine, TreeViewPoint };
            for (int Cnt = First; (Cnt <= Last); Cnt++)
            {
                TvArray[Cnt].Nodes.Clear();
            }
        }
    }
}
