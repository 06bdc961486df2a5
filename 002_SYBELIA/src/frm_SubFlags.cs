/*
 * Walks the user through three steps: pick a point layer from the map, pick one of its fields,
 * then tick field values in a tree, after which Set Flags places junction flags on the matching
 * features. Each Next handler stores its choice in mSubLayer or mSubField and fills the following
 * control, while each SelectionChangeCommitted handler clears the later steps and disables their
 * buttons and the tree. Controls are switched in groups through index-range helpers that map 0, 1,
 * 2 and so on to fixed control arrays. Map, document and network state lives in mdl_GIS_EA
 * globals, which FillFieldList and SetFlags reload from the application before use.
 */
using System;
using System.Windows.Forms;

using ESRI.ArcGIS.Framework;
using ESRI.ArcGIS.ArcMapUI;
using ESRI.ArcGIS.Geodatabase;
using ESRI.ArcGIS.NetworkAnalysis;
using ESRI.ArcGIS.Geometry;
using ESRI.ArcGIS.Carto;
using ESRI.ArcGIS.EditorExt;

using mdl_GIS_EA = SYBELIA.mdl_GIS_EA_Globals;

namespace SYBELIA
{
    public partial class frm_SubFlags : Form
    {
        /// <summary>
        /// Layer name taken from CbSubLayer when step 1's Next is clicked; FillFieldList,
        /// FillTreeViewSub and SetFlags read it, so it holds the last Next click rather than the
        /// current combo text.
        /// </summary>
        private string mSubLayer;
        /// <summary>
        /// Field name taken in step 2; its values fill the tree and are matched again when SetFlags
        /// selects features.
        /// </summary>
        private string mSubField;

        public frm_SubFlags()
        {
            InitializeComponent();
        }

        private void frm_SubFlags_Load(object sender, EventArgs e)
        {
            Initialize();
        }

        /// <summary>
        /// Puts the form back at step 1 for both Load and Reset. Range calls are inclusive:
        /// ButtonVisible(0, 3) shows all four buttons, ButtonEnable(0, 2, false) disables both Next
        /// buttons and Set Flags, and ComboBoxClear(0, 1) empties the layer list before
        /// FillSubLayerList refills it, so repeated resets do not duplicate entries.
        /// </summary>
        private void Initialize()
        {
            ComboBoxVisible(0, 1, true);
            ButtonVisible(0, 3, true);
            TreeViewVisible(0, 0, true);
            ComboBoxClear(0, 1);
            ComboBoxEnable(0, 0, true);
            ComboBoxEnable(1, 1, false);
            ButtonEnable(0, 2, false);
            TreeViewClear(0, 0);
            TreeViewEnable(0, 0, false);
            FillSubLayerList();
        }

        private void BtnReset_Click(System.Object sender, EventArgs e)
        {
            Initialize();
        }

        /// <summary>
        /// Fills the layer combo from mdl_GIS_EA.GetPointLayerNames, treating an empty first entry
        /// as the sign that there are no layers.
        /// </summary>
        private void FillSubLayerList()
        {
            string[] lPointLayerArray;
            int lCount;
            int lPtLayerIdx;

            lPointLayerArray = mdl_GIS_EA.GetPointLayerNames();

            if (lPointLayerArray[0] != "")
            {
                // GetUpperBound gives the last index, hence the <= loop: three names give an upper
                // bound of 2 and indices 0 to 2.
                lCount = lPointLayerArray.GetUpperBound(0);
                CbSubLayer.BeginUpdate();
                CbSubIDField.Items.Clear();
                for (lPtLayerIdx = 0; lPtLayerIdx <= lCount; lPtLayerIdx++)
                {
                    // Null slots are skipped so they do not show up as blank items.
                    if (lPointLayerArray[lPtLayerIdx] != null)
                    {
                        CbSubLayer.Items.Add(lPointLayerArray[lPtLayerIdx]);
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
            Microsoft.VisualBasic.Interaction.MsgBox("No Feature Layers were found.", Microsoft.VisualBasic.Constants.vbOKOnly, "No Feature Layers");
        }

        /// <summary>
        /// A new layer choice invalidates everything after it: the field list is emptied, only the
        /// layer Next button (index 0) is enabled, field Next and Set Flags (1 to 2) are disabled,
        /// and the tree is cleared and disabled.
        /// </summary>
        private void CbSubLayer_SelectionChangeCommitted(System.Object sender, EventArgs e)
        {
            ComboBoxClear(1, 1);
            ComboBoxEnable(1, 1, false);
            ButtonEnable(0, 0, true);
            ButtonEnable(1, 2, false);
            TreeViewClear(0, 0);
            TreeViewEnable(0, 0, false);
        }

        private void BtnNextSubLayer_Click(System.Object sender, EventArgs e)
        {
            // Text is used rather than SelectedItem, so typed text also counts; an empty box does
            // nothing, and the name is only checked against the map in FillFieldList.
            mSubLayer = CbSubLayer.Text;
            //If Substation Layer supplied then proceed to ID Field
            if ((mSubLayer != ""))
            {
                //-------------------------
                //Next Substation ID Field
                //-------------------------
                ComboBoxClear(1, 1);
                ComboBoxEnable(1, 1, true);
                ButtonEnable(1, 2, false);
                TreeViewClear(0, 0);
                TreeViewEnable(0, 0, false);
                FillFieldList();
            }
            else
            {
            }
        }

        /// <summary>
        /// Reloads the document and focus map into the globals, looks through the map's layers for
        /// the first whose name equals mSubLayer exactly, and lists every field of its feature
        /// class in field order. lFldIdx is the layer index here, not a field index.
        /// </summary>
        private void FillFieldList()
        {
            int lField_Count;
            int lField_Idx;

            mdl_GIS_EA.g_pMxDoc = (IMxDocument)mdl_GIS_EA.g_pApp.Document;
            mdl_GIS_EA.g_pMap = mdl_GIS_EA.g_pMxDoc.FocusMap;

            ILayer lTmp_Layer;
            IFeatureLayer lLayer;
            IFeatureClass lFeatureClass;
            IFields lFields;
            int lCount;
            int lFldIdx = 0;

            lLayer = null;
            //Find layers
            for (lFldIdx = 0; lFldIdx <= mdl_GIS_EA.g_pMap.LayerCount - 1; lFldIdx++)
            {
                lTmp_Layer = mdl_GIS_EA.g_pMap.Layer[lFldIdx];
                if (lTmp_Layer.Name == mSubLayer)
                {
                    lLayer = (IFeatureLayer)lTmp_Layer;
                    break;
                }
            }
            // With no match the message is shown and the field combo stays empty, so step 2 cannot
            // offer a choice.
            if (lLayer == null)
            {
                IncorrectLayerName();
            }
            else
            {
                lFeatureClass = lLayer.FeatureClass;
                lFields = lFeatureClass.Fields;
                lField_Count = lFields.FieldCount;
                CbSubIDField.BeginUpdate();
                CbSubIDField.Items.Clear();
                for (lField_Idx = 0; lField_Idx <= lField_Count - 1; lField_Idx++)
                {
                    if (lFields.Field[lField_Idx].Name != null)
                    {
                        CbSubIDField.Items.Add(lFields.Field[lField_Idx].Name);
                    }
                }
                CbSubIDField.EndUpdate();
            }
        }

        private void IncorrectLayerName()
        {
            Microsoft.VisualBasic.Interaction.MsgBox("The Layer was not found.  Field options will be missing.", Microsoft.VisualBasic.Constants.vbOKOnly, "Incorrect Layer Name");
        }

        /// <summary>
        /// A new field choice enables field Next, disables Set Flags and clears and disables the
        /// tree until Next is clicked again.
        /// </summary>
        private void CbSubIDField_SelectionChangeCommitted(System.Object sender, EventArgs e)
        {
            ButtonEnable(1, 1, true);
            ButtonEnable(2, 2, false);
            TreeViewClear(0, 0);
            TreeViewEnable(0, 0, false);
        }

        private void BtnNextSubIDField_Click(System.Object sender, EventArgs e)
        {
            mSubField = CbSubIDField.Text;
            if ((mSubField != ""))
            {
                ButtonEnable(2, 2, false);
                TreeViewClear(0, 0);
                TreeViewEnable(0, 0, true);
                // Set Flags stays disabled after filling; TreeViewSubs_AfterCheck enables it once
                // a value is ticked.
                FillTreeViewSub();
                TreeViewSub.Focus();
            }
            else
            {
            }
        }

        /// <summary>
        /// Looks up the layer index and asks mdl_GIS_EA for the values of mSubField, clears the map
        /// selection, then builds one root node with each returned value as a child. Any exception
        /// is reduced to a generic message box.
        /// </summary>
        private void FillTreeViewSub()
        {
            try
            {
                long lLayerNum;
                string[] lDistinctFieldArr;
                int lDistinctSubFields;

                lLayerNum = mdl_GIS_EA.GetLayerNumber(mSubLayer);
                lDistinctFieldArr = mdl_GIS_EA.GetLayerFieldValues(lLayerNum, mSubField);

                mdl_GIS_EA.ClearSelection();

                lDistinctSubFields = lDistinctFieldArr.Length;

                TreeViewSub.Nodes.Clear();
                TreeViewSub.CheckBoxes = true;
                TreeViewSub.BeginUpdate();

                // This root must be node 0: GetCheckedSubstations reads only its children, and
                // ticking it ticks them all.
                TreeViewSub.Nodes.Add(new TreeNode("All SUBSTATIONS"));
                for (int lFldArrIdx = 0; lFldArrIdx <= lDistinctSubFields - 1; lFldArrIdx++)
                {
                    TreeViewSub.Nodes[0].Nodes.Add(new TreeNode(lDistinctFieldArr[lFldArrIdx]));
                }

                TreeViewSub.ExpandAll();
                TreeViewSub.EndUpdate();
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: FillTreeViewSub");
            }
        }

        // Updates all child tree nodes recursively.
        private void TreeViewSubs_AfterCheck(object sender, TreeViewEventArgs e)
        {
            string[] lSubNameArr;

            // Checked changes made in code raise AfterCheck with Action Unknown, so the cascades
            // from CheckAllChildNodes and UnCheckParentNode do not re-run this logic; only user
            // clicks do.
            if (e.Action != TreeViewAction.Unknown)
            {
                // Ticking or unticking a node with children copies its state to every descendant;
                // unticking a leaf unticks its parent. Ticking the last unticked leaf does not
                // re-tick the root.
                if (e.Node.Nodes.Count > 0)
                {
                    /* Calls the CheckAllChildsNodes, so that when you check a node 
                     * all the child nodes will be checked. 
                     */
                    this.CheckAllChildNodes(e.Node, e.Node.Checked);
                }
                else
                {
                    if (e.Node.Nodes.Count == 0 && e.Node.Checked == false)
                    {
                        this.UnCheckParentNode(e.Node);
                    }
                }

                // Set Flags is enabled exactly when at least one value is ticked; ticking the root
                // over five children yields five names and enables it.
                ButtonEnable(2, 2, false);
                lSubNameArr = GetCheckedSubstations();
                if (lSubNameArr.Length > 0)
                {
                    ButtonEnable(2, 2, true);
                }
                else
                {
                    ButtonEnable(2, 2, false);
                }
            }
        }

        private void CheckAllChildNodes(TreeNode treeNode, bool nodeChecked)
        {
            foreach (TreeNode node in treeNode.Nodes)
            {
                node.Checked = nodeChecked;
                if (node.Nodes.Count > 0)
                {
                    /* If the current node has child nodes, call the CheckAllChildsNodes method recursively. 
                     * This is the reason that we have an event based on AfterCheck not the AfterSelect, 
                     * because this is a recursive traversal of tree. 
                     */                
                    this.CheckAllChildNodes(node, nodeChecked);
                }
            }
        }

        /// <summary>
        /// Only the direct parent is unticked, one level up; for the tree built here that is the
        /// root.
        /// </summary>
        private void UnCheckParentNode(TreeNode treeNode)
        {
            TreeNode node;

            node = treeNode.Parent;
            if (node != null)
            {
                node.Checked = false;
            }
        }

        /// <summary>
        /// Returns the Text of each ticked child of the root in tree order, ignoring the root's own
        /// tick, or an empty array when none is ticked. It needs Nodes[0] to exist, which holds
        /// whenever the tree has been filled.
        /// </summary>
        private string[] GetCheckedSubstations()
        {
            string[] returnSubstationArray;
            int lCheckCount;
            int lNodIdx;

            returnSubstationArray = new string[0];
            lCheckCount = 0;

            for (lNodIdx = 0; lNodIdx <= TreeViewSub.Nodes[0].Nodes.Count - 1; lNodIdx++)
            {
                if (TreeViewSub.Nodes[0].Nodes[lNodIdx].Checked)
                {
                    // Grows by one per hit: with children A, B, C and A and C ticked, the array
                    // becomes [A], then [A, C], and the final resize to 2 changes nothing.
                    Array.Resize(ref returnSubstationArray, lCheckCount + 1);
                    returnSubstationArray[lCheckCount] = TreeViewSub.Nodes[0].Nodes[lNodIdx].Text;
                    lCheckCount = lCheckCount + 1;
                }
            }

            Array.Resize(ref returnSubstationArray, lCheckCount);
            return returnSubstationArray;
        }

        private void BtnSubFlags_Click(System.Object sender, EventArgs e)
        {
            SetFlags();
        }

        /// <summary>
        /// Reloads the map and geometric network into the globals, clears selection, results,
        /// barriers and flags so only the new flags remain, selects the layer's features whose
        /// mSubField value is among the ticked names, and sets a junction flag on each selected
        /// point. The selection is then cleared and the view redrawn; on any error a generic
        /// message is shown.
        /// </summary>
        public void SetFlags()
        {
            string[] lSubArr;
            long lMainLineNetNum;
            long[,] lSetJuncRetArr;

            try
            {
                this.Cursor = Cursors.WaitCursor;

                mdl_GIS_EA.g_pMxDoc = (IMxDocument)mdl_GIS_EA.g_pApp.Document;
                mdl_GIS_EA.g_pMap = mdl_GIS_EA.g_pMxDoc.FocusMap;
                IActiveView lActView = (IActiveView)mdl_GIS_EA.g_pMap;
                mdl_GIS_EA.g_pGeometricNetwork = mdl_GIS_EA.GeometricNetworkRef();
                mdl_GIS_EA.g_pNetwork = mdl_GIS_EA.g_pGeometricNetwork.Network;

                mdl_GIS_EA.ClearSelection();
                mdl_GIS_EA.ClearResults();
                mdl_GIS_EA.ClearBarriers();
                mdl_GIS_EA.ClearFlags();

                lMainLineNetNum = mdl_GIS_EA.GetLayerNumber(mSubLayer);
                lSubArr = GetCheckedSubstations();

                // With nothing ticked no flags are set, yet the clearing above has already
                // happened.
                if (lSubArr.Length != 0)
                {
                    mdl_GIS_EA.SelectMultipleFeatByFieldValues(lMainLineNetNum, mSubField, lSubArr);
                    IFeatureCursor lFeatCursor = (IFeatureCursor)mdl_GIS_EA.GetSelectedInCursor1(lMainLineNetNum);
                    lSetJuncRetArr = mdl_GIS_EA.SetJunctionFlagOnSelectedPoints(lFeatCursor);
                    // Releases the COM cursor at once instead of leaving it to the garbage
                    // collector.
                    if (System.Runtime.InteropServices.Marshal.IsComObject(lFeatCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(lFeatCursor);
                    mdl_GIS_EA.ClearSelection();
                    mdl_GIS_EA.g_pMxDoc.ActiveView.Refresh();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: Set Flags");
            }
            finally
            {
                // Runs on success and on error, so the wait cursor never stays on.
                this.Cursor = Cursors.Arrow;
                TreeViewSub.Focus();
            }
        }

        /// <summary>
        /// Index 0 is CbSubLayer, 1 is CbSubIDField, and the range is inclusive; only the back
        /// colour changes, white when enabling and light grey otherwise.
        /// </summary>
        private void ComboBoxEnable(int First, int Last, bool DoEnable)
        {
            ComboBox[] lComboBox;
            int lCboIdx;

            lComboBox = new ComboBox[] {
                CbSubLayer,
                CbSubIDField
            };

            for (lCboIdx = First; lCboIdx <= Last; lCboIdx++)
            {
                if (DoEnable == true)
                {
                    lComboBox[lCboIdx].BackColor = System.Drawing.Color.White;
                }
                else if (DoEnable == false)
                {
                    lComboBox[lCboIdx].BackColor = System.Drawing.Color.LightGray;
                }
            }
        }

        private void ComboBoxVisible(int First, int Last, bool IsVisible)
        {
            ComboBox[] lComboBox;
            int lCboIdx;

            lComboBox = new ComboBox[] {
                CbSubLayer,
                CbSubIDField
            };

            for (lCboIdx = First; lCboIdx <= Last; lCboIdx++)
            {
                lComboBox[lCboIdx].Visible = IsVisible;
            }
        }

        /// <summary>
        /// Resetting Text as well as Items means the Next handlers read an empty string afterwards
        /// and do nothing.
        /// </summary>
        private void ComboBoxClear(int First, int Last)
        {
            ComboBox[] lComboBox;
            int lCboIdx;

            lComboBox = new ComboBox[] {
                CbSubLayer,
                CbSubIDField
            };

            for (lCboIdx = First; lCboIdx <= Last; lCboIdx++)
            {
                lComboBox[lCboIdx].Items.Clear();
                lComboBox[lCboIdx].Text = "";
            }
        }

        /// <summary>
        /// Index 0 is the layer Next button, 1 the field Next button, 2 Set Flags.
        /// </summary>
        private void ButtonEnable(int First, int Last, bool DoEnable)
        {
            Button[] lButton;
            int lButIdx;

            lButton = new Button[] {
                BtnNextSubLayer,
                BtnNextSubIDField,
                BtnSubFlags
            };

            for (lButIdx = First; lButIdx <= Last; lButIdx++)
            {
                lButton[lButIdx].Enabled = DoEnable;
            }
        }

        /// <summary>
        /// Same order as ButtonEnable plus index 3 for Reset, which only Initialize reaches.
        /// </summary>
        private void ButtonVisible(int First, int Last, bool IsVisible)
        {
            Button[] lButton;
            int lButIdx;

            lButton = new Button[] {
                BtnNextSubLayer,
                BtnNextSubIDField,
                BtnSubFlags,
                BtnResetFlipLines
            };

            for (lButIdx = First; lButIdx <= Last; lButIdx++)
            {
                lButton[lButIdx].Visible = IsVisible;
            }
        }

        /// <summary>
        /// Only index 0 exists; unlike ComboBoxEnable this sets Enabled as well as the white or
        /// light grey colour.
        /// </summary>
        private void TreeViewEnable(int First, int Last, bool DoEnable)
        {
            TreeView[] lTreeView;
            int lTrvIdx;

            lTreeView = new TreeView[] {
                TreeViewSub
            };

            for (lTrvIdx = First; lTrvIdx <= Last; lTrvIdx++)
            {
                lTreeView[lTrvIdx].Enabled = DoEnable;

                if (DoEnable == true)
                {
                    lTreeView[lTrvIdx].BackColor = System.Drawing.Color.White;
                }
                else if (DoEnable == false)
                {
                    lTreeView[lTrvIdx].BackColor = System.Drawing.Color.LightGray;
                }
            }
        }

        private void TreeViewVisible(int First, int Last, bool IsVisible)
        {
            TreeView[] lTreeView;
            int lTrvIdx;

            lTreeView = new TreeView[] {
                TreeViewSub
            };

            for (lTrvIdx = First; lTrvIdx <= Last; lTrvIdx++)
            {
                lTreeView[lTrvIdx].Visible = IsVisible;
            }
        }

        /// <summary>
        /// Removes every node including the root, so GetCheckedSubstations must not run until the
        /// tree is refilled.
        /// </summary>
        private void TreeViewClear(int First, int Last)
        {
            TreeView[] lTreeView;
            int lTrvIdx;

            lTreeView = new TreeView[] {
                TreeViewSub
            };

            for (lTrvIdx = First; lTrvIdx <= Last; lTrvIdx++)
            {
                lTreeView[lTrvIdx].Nodes.Clear();
            }
        }
    }
}
