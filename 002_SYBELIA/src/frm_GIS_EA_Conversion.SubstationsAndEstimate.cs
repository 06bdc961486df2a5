/*
 * Code behind the conversion form that saves the user's checked equipment to user settings, fills
 * a substation check-tree from a GIS layer field, and loads the XY tolerance choice. It keeps
 * check states consistent in two tree views and estimates how long a compile will take. The
 * estimate selects the checked substations and traces downstream from junction flags placed on
 * them. It then counts the features left selected in each checked equipment layer and turns those
 * counts, plus a fixed cost per substation, into an hh:mm:ss message. All map, network, selection
 * and flag state lives in the shared mdl_GIS_EA_Globals module, so selections and flags are
 * cleared before and after each use.
 */
using System;
using Microsoft.VisualBasic;
using ESRI.ArcGIS.ADF.CATIDs;
using ESRI.ArcGIS.Carto;
using ESRI.ArcGIS.Geodatabase;
using System.Windows.Forms;
using System.Diagnostics;

namespace SYBELIA
{
    public partial class frm_GIS_EA_Conversion
    {
        // Save the last settings made by user - these are the items that the user wants to include in their export...
        private void SaveLastChecked()
        {
            // A failure anywhere here only shows the exception message; nothing is rethrown to the
            // caller.
            try
            {
                // Clearing first makes the stored list mirror the current checks, so items
                // unchecked since the last save drop out instead of being kept alongside new ones.
                My.Settings.Default.LastChosenModelElements.Clear();
                // Only the direct children of the first root node are read; the root's own check
                // state and any deeper levels are not stored, and each item is kept by its node
                // text, so restoring depends on matching that text exactly.
                foreach (TreeNode _Child in TreeViewSelectEquip.Nodes[0].Nodes)
                {
                    if (_Child.Checked)
                    {
                        My.Settings.Default.LastChosenModelElements.Add(_Child.Text);
                    }
                }
                // Save writes the settings to the user settings store; without it the changed list
                // would last only for this run.
                My.Settings.Default.Save();
            }
            catch (Exception Err)
            {
                MessageBox.Show(Err.Message);
            }
        }

        /// <summary>
        /// Builds the substation tree as one root with a child per value from the configured
        /// substation field. Errors are reported in a message box and leave whatever nodes were
        /// already added.
        /// </summary>
        private void FillSubstationTree()
        {
            try
            {
                // Fill the Substations into a treeview...
                string _vLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[0]);
                // The setup value is reduced to a layer name, then mapped to the layer number that
                // the global helpers use to read field values.
                string _LayerName = ParseOutLayerName(_vLayerTag, 0);
                long _LayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_LayerName);
                string _FieldName = GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[1]);
                // Each returned value becomes one child node, in the order returned.
                string[] _FieldVals = mdl_GIS_EA_Globals.GetLayerFieldValues(_LayerNo, _FieldName);
                mdl_GIS_EA_Globals.ClearSelection(); // This was added in since these processes inherently involve the selection of features...
                // _Ub holds the element count, not an upper bound, so the loop runs from 0 to _Ub
                // - 1; an empty array leaves only the root node.
                int _Ub = _FieldVals.Length; // Array size...
                TreeViewSubs.Nodes.Clear();
                TreeViewSubs.CheckBoxes = true;
                // BeginUpdate suspends redrawing while many nodes are added, and EndUpdate redraws
                // once at the end.
                TreeViewSubs.BeginUpdate();
                // A single root lets one check on it cascade to every substation through
                // TreeViewSubs_AfterCheck.
                TreeViewSubs.Nodes.Add(new TreeNode("All SUBSTATIONS"));
                for (int i = 0, loopTo = _Ub - 1; i <= loopTo; i++)
                    TreeViewSubs.Nodes[0].Nodes.Add(new TreeNode(_FieldVals[i])); // Fill collection of substation Nodes...
                TreeViewSubs.ExpandAll();
                TreeViewSubs.EndUpdate();
            }
            catch (Exception Err)
            {
                MessageBox.Show("Error: FillSubstationTree " + Err.Message);
            }
        }

        /// <summary>
        /// The stored XYTOLERANCE setting is used as a zero-based combo index, while mXYTolerance
        /// holds that index plus one; for example, a setting of 2 selects the third entry and sets
        /// mXYTolerance to 3. An index outside the list throws and is reported in the message box.
        /// </summary>
        private void FillXYTolerance()
        {
            try
            {
                CB_XYTolerance.SelectedIndex = My.Settings.Default.XYTOLERANCE;
                mXYTolerance = My.Settings.Default.XYTOLERANCE + 1;
            }
            catch (Exception Err)
            {
                MessageBox.Show("Error: FillXYTolerance " + Err.Message);
            }
        }

        /// <summary>
        /// Keeps the substation tree consistent. Checks set from code arrive with Action Unknown
        /// and are ignored, which stops CheckAllChildNodes and UnCheckParentNode from re-entering
        /// this handler for every node they change.
        /// </summary>
        private void TreeViewSubs_AfterCheck(object sender, TreeViewEventArgs e)
        {
            // The code only executes if the user caused the check to occur...
            if ((e.Action != TreeViewAction.Unknown))
            {
                // A node with children pushes its new state down to all descendants; a leaf can
                // only affect its parent.
                if ((e.Node.Nodes.Count > 0))
                {
                    // Calls the CheckAllChildNodes method, passing in the current 
                    // Checked value of the TreeNode whose checked state changed.
                    this.CheckAllChildNodes(e.Node, e.Node.Checked);
                }
                else // The node is a child node...
                {
                    // We are no longer checked, so the parent node can't stay checked....
                    if (!(e.Node.Nodes.Count == 0 ? e.Node.Checked : true))
                    {
                        // In this branch the node has no children, so the test reduces to "not
                        // checked": only unchecking a leaf clears the parent. Checking every leaf
                        // again does not re-check the parent.
                        UnCheckParentNode(e.Node);
                    }
                }
            }
        }

        /// <summary>
        /// Same rules as TreeViewSubs_AfterCheck, applied to the equipment tree whose children
        /// SaveLastChecked and GetCheckedEquip read.
        /// </summary>
        private void TreeViewSelectEquip_AfterCheck(object sender, TreeViewEventArgs e)
        {
            // The code only executes if the user caused the check to occur...
            if ((e.Action != TreeViewAction.Unknown))
            {
                if ((e.Node.Nodes.Count > 0))
                {
                    // Calls the CheckAllChildNodes method, passing in the current 
                    // Checked value of the TreeNode whose checked state changed.
                    this.CheckAllChildNodes(e.Node, e.Node.Checked);
                }
                else // The node is a child node...
                {
                    // We are no longer checked, so the parent node can't stay checked....
                    if (!(e.Node.Nodes.Count == 0 ? e.Node.Checked : true))
                    {
                        // Reached only when a leaf is unchecked by the user, so the "All" parent
                        // no longer claims every item is chosen.
                        UnCheckParentNode(e.Node);
                    }
                }
            }
        }

        /// <summary>
        /// Walks depth-first through every descendant and gives each one the same state. Each
        /// assignment raises AfterCheck with Action Unknown, which the handlers skip, so the
        /// recursion here is the only cascade.
        /// </summary>
        private void CheckAllChildNodes(TreeNode treeNode, bool nodeChecked)
        {
            foreach (TreeNode node in treeNode.Nodes)
            {
                node.Checked = nodeChecked;
                if (node.Nodes.Count > 0)
                {
                    // If the current node has child nodes, call the CheckAllChildsnodes method recursively.
                    this.CheckAllChildNodes(node, nodeChecked);
                }
            }
        }

        /// <summary>
        /// Clears only the immediate parent; grandparents keep their state. The parent's change
        /// arrives as Action Unknown, so its other children stay checked.
        /// </summary>
        private void UnCheckParentNode(TreeNode treeNode)
        {
            TreeNode pNode = treeNode.Parent;
            if (pNode != null)
            {
                pNode.Checked = false;
            }
        }

        /// <summary>
        /// Estimates compile time for the checked substations and equipment by tracing their
        /// network and counting the selected features. It shows nothing when no substation or no
        /// equipment is checked, and it stops with a message if junction flags cannot be set.
        /// </summary>
        private void CalcSTDTimeButton_Click(object sender, EventArgs e)
        {
            try
            {
                // The wait cursor is reset in the finally block, so the early return and the
                // exception paths also restore it.
                Cursor = System.Windows.Forms.Cursors.WaitCursor;
                // The document, map and network references are re-read on every click so the
                // estimate follows whichever map is currently in focus.
                mdl_GIS_EA_Globals.g_pMxDoc = (ESRI.ArcGIS.ArcMapUI.IMxDocument)mdl_GIS_EA_Globals.g_pApp.Document;
                mdl_GIS_EA_Globals.g_pMap = mdl_GIS_EA_Globals.g_pMxDoc.FocusMap;
                var _pActiveView = (IActiveView)mdl_GIS_EA_Globals.g_pMap;
                mdl_GIS_EA_Globals.g_pGeometricNetwork = mdl_GIS_EA_Globals.GeometricNetworkRef(); // Create the reference to the geometric network...
                mdl_GIS_EA_Globals.g_pNetwork = mdl_GIS_EA_Globals.g_pGeometricNetwork.Network;
                // Selection, results, barriers and flags from earlier runs are cleared so the
                // counts below reflect only this trace.
                mdl_GIS_EA_Globals.ClearSelection();
                mdl_GIS_EA_Globals.ClearResults();
                mdl_GIS_EA_Globals.ClearBarriers();
                mdl_GIS_EA_Globals.ClearFlags();
                string[] _CheckedSubOnly = GetCheckedSubstations(); // Get String Array value of checked Subs in Popup comboBox...
                string[] _Equip;
                // Both checks fail silently: with no substation or no equipment checked, the click
                // only toggles the cursor.
                if (!((_CheckedSubOnly.Length == 0)))
                {
                    _Equip = GetCheckedEquip(); // Get String Array value of checked Equipment in Popup comboBox...
                    if (!((_Equip.Length == 0)))
                    {
                        // When a checked entry has no layer in the setup, GetCheckedEquip returns
                        // "Error" and no estimate is made.
                        if ((_Equip[0] != "Error"))
                        {
                            // These flags record which equipment types were chosen; of them, only
                            // Sw_IsSelected changes the estimate below.
                            bool P1_IsSelected = false;
                            bool P2_IsSelected = false;
                            bool S1_IsSelected = false;
                            bool S2_IsSelected = false;
                            bool ConsLdr_IsSelected = false;
                            bool Recl_IsSelected = false;
                            bool Fuse_IsSelected = false;
                            bool Sect_IsSelected = false;
                            bool OCD_IsSelected = false;
                            bool Reg_IsSelected = false;
                            bool Cap_IsSelected = false;
                            bool Xfmr_IsSelected = false;
                            bool Sw_IsSelected = false;
                            bool Con_IsSelected = false;
                            // Checked Substations Found, Checked Equipment Array made, and not selecting
                            // ... All Substations, so...

                            // Find the Layer and Field Value of the Substation within the GIS...
                            string _vSubLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[0]);
                            string _SubLayerName = ParseOutLayerName(_vSubLayerTag, 0);
                            long _LayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_SubLayerName);
                            string _FieldName = GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[1]);
                            // Select all the Checked Substation Features in Map...
                            mdl_GIS_EA_Globals.SelectMultipleFeatByFieldValues(_LayerNo, _FieldName, _CheckedSubOnly);

                            // Count Selected Substations (should always be processing more than one, else why Compile anyway?)...
                            long _SubsSelCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(_LayerNo);

                            // Get the Substation FeatureCursor...
                            IFeatureCursor _pSelFC_Subs;
                            _pSelFC_Subs = (IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(_LayerNo);

                            // Get Array of substation junction feature oid and eid to trace from...
                            long[,] _FlaggedPts = mdl_GIS_EA_Globals.SetJunctionFlagOnSelectedPoints(_pSelFC_Subs);
                            // If Junction Flags Set, trace the Downstream junctions...
                            if (Convert.ToBoolean(_FlaggedPts[0, 0] != 0))
                            {
                                // Trace the downstream junctions from the substation junctions, but don't zoom...
                                mdl_GIS_EA_Globals.TraceDownstream(_FlaggedPts, false);
                                Activate();
                                System.Windows.Forms.Form.ActiveForm?.Refresh();
                            }
                            else
                            {
                                Interaction.MsgBox("Junction flags could not be set.  Process terminated.", MsgBoxStyle.OkOnly, "Process Terminated");
                                return;
                            }

                            // Release the substation Feature Cursor...
                            if (System.Runtime.InteropServices.Marshal.IsComObject(_pSelFC_Subs)) System.Runtime.InteropServices.Marshal.ReleaseComObject(_pSelFC_Subs);
                            // Decimal keeps the many small fractional additions from the loop
                            // below.
                            decimal _Seconds = 0;
                            // Each layer adds its selected count divided by _Speed; for example,
                            // 2300 selected transformers add 2300 / 115 = 20 seconds.
                            int _Speed = 115; // Speed of Machine for testing was 115 seconds per 100 structures.
                            // Each checked entry is matched by its display text; a null entry
                            // becomes an empty string, and text that matches no branch adds
                            // nothing. Every branch follows the same steps with its own setup
                            // array.
                            for (int k = 0, loopTo = _Equip.Length - 1; k <= loopTo; k++)
                            {
                                if ((_Equip[k] ?? "") == "Primary Conductors (1)")
                                {
                                    P1_IsSelected = true;
                                    // Only element 0 of the setup array, the layer tag, is needed
                                    // to find the layer whose selection is counted.
                                    string _vLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_PC1Array[0]);
                                    string _LayerName = ParseOutLayerName(_vLayerTag, 0);
                                    long _TargetLayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_LayerName);
                                    long _TargLayCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(_TargetLayerNo);
                                    // The division is done in double before the cast, so 50
                                    // features add about 0.43 seconds instead of the 0 that
                                    // integer division would give.
                                    _Seconds = _Seconds + (decimal)(_TargLayCount / (double)_Speed);
                                }
                                else if ((_Equip[k] ?? "") == "Primary Conductors (2)")
                                {
                                    P2_IsSelected = true;
                                    string _vLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_PC2Array[0]);
                                    string _LayerName = ParseOutLayerName(_vLayerTag, 0);
                                    long _TargetLayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_LayerName);
                                    long _TargLayCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(_TargetLayerNo);
                                    _Seconds = _Seconds + (decimal)(_TargLayCount / (double)_Speed);
                                }
                                else if ((_Equip[k] ?? "") == "Secondary Conductors (1)")
                                {
                                    S1_IsSelected = true;
                                    string _vLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_SC1Array[0]);
                                    string _LayerName = ParseOutLayerName(_vLayerTag, 0);
                                    long _TargetLayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_LayerName);
                                    long _TargLayCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(_TargetLayerNo);
                                    _Seconds = _Seconds + (decimal)(_TargLayCount / (double)_Speed);
                                }
                                else if ((_Equip[k] ?? "") == "Secondary Conductors (2)")
                                {
                                    S2_IsSelected = true;
                                    string _vLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_SC2Array[0]);
                                    string _LayerName = ParseOutLayerName(_vLayerTag, 0);
                                    long _TargetLayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_LayerName);
                                    long _TargLayCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(_TargetLayerNo);
                                    _Seconds = _Seconds + (decimal)(_TargLayCount / (double)_Speed);
                                }
                                else if ((_Equip[k] ?? "") == "Consumer Leaders")
                                {
                                    ConsLdr_IsSelected = true;
                                    string _vLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_LdrArray[0]);
                                    string _LayerName = ParseOutLayerName(_vLayerTag, 0);
                                    long _TargetLayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_LayerName);
                                    long _TargLayCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(_TargetLayerNo);
                                    _Seconds = _Seconds + (decimal)(_TargLayCount / (double)_Speed);
                                }
                                else if ((_Equip[k] ?? "") == "Reclosers")
                                {
                                    Recl_IsSelected = true;
                                    string _vLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_RclArray[0]);
                                    string _LayerName = ParseOutLayerName(_vLayerTag, 0);
                                    long _TargetLayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_LayerName);
                                    long _TargLayCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(_TargetLayerNo);
                                    _Seconds = _Seconds + (decimal)(_TargLayCount / (double)_Speed);
                                }
                                else if ((_Equip[k] ?? "") == "Fuses")
                                {
                                    Fuse_IsSelected = true;
                                    string _vLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_FuseArray[0]);
                                    string _LayerName = ParseOutLayerName(_vLayerTag, 0);
                                    long _TargetLayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_LayerName);
                                    long _TargLayCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(_TargetLayerNo);
                                    _Seconds = _Seconds + (decimal)(_TargLayCount / (double)_Speed);
                                }
                                else if ((_Equip[k] ?? "") == "Sectionalizers")
                                {
                                    Sect_IsSelected = true;
                                    string _vLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_SecArray[0]);
                                    string _LayerName = ParseOutLayerName(_vLayerTag, 0);
                                    long _TargetLayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_LayerName);
                                    long _TargLayCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(_TargetLayerNo);
                                    _Seconds = _Seconds + (decimal)(_TargLayCount / (double)_Speed);
                                }
                                else if ((_Equip[k] ?? "") == "Other Overcurrent Devices")
                                {
                                    OCD_IsSelected = true;
                                    string _vLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_OCDArray[0]);
                                    string _LayerName = ParseOutLayerName(_vLayerTag, 0);
                                    long _TargetLayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_LayerName);
                                    long _TargLayCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(_TargetLayerNo);
                                    _Seconds = _Seconds + (decimal)(_TargLayCount / (double)_Speed);
                                }
                                else if ((_Equip[k] ?? "") == "Regulators")
                                {
                                    Reg_IsSelected = true;
                                    string _vLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_RegArray[0]);
                                    string _LayerName = ParseOutLayerName(_vLayerTag, 0);
                                    long _TargetLayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_LayerName);
                                    long _TargLayCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(_TargetLayerNo);
                                    _Seconds = _Seconds + (decimal)(_TargLayCount / (double)_Speed);
                                }
                                else if ((_Equip[k] ?? "") == "Capacitors")
                                {
                                    Cap_IsSelected = true;
                                    string _vLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_CapArray[0]);
                                    string _LayerName = ParseOutLayerName(_vLayerTag, 0);
                                    long _TargetLayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_LayerName);
                                    long _TargLayCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(_TargetLayerNo);
                                    _Seconds = _Seconds + (decimal)(_TargLayCount / (double)_Speed);
                                }
                                else if ((_Equip[k] ?? "") == "Transformers")
                                {
                                    Xfmr_IsSelected = true;
                                    string _vLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_XfmrArray[0]);
                                    string _LayerName = ParseOutLayerName(_vLayerTag, 0);
                                    long _TargetLayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_LayerName);
                                    long _TargLayCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(_TargetLayerNo);
                                    _Seconds = _Seconds + (decimal)(_TargLayCount / (double)_Speed);
                                }
                                else if ((_Equip[k] ?? "") == "Switches/Open Points")
                                {
                                    Sw_IsSelected = true;
                                    string _vLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_SwitchArray[0]);
                                    string _LayerName = ParseOutLayerName(_vLayerTag, 0);
                                    long _TargetLayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_LayerName);
                                    long _TargLayCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(_TargetLayerNo);
                                    _Seconds = _Seconds + (decimal)(_TargLayCount / (double)_Speed);
                                }
                                else if ((_Equip[k] ?? "") == "Consumers")
                                {
                                    Con_IsSelected = true;
                                    string _vLayerTag = GetSetupValue(mdl_GIS_EA_Globals.g_ConArray[0]);
                                    string _LayerName = ParseOutLayerName(_vLayerTag, 0);
                                    long _TargetLayerNo = mdl_GIS_EA_Globals.GetLayerNumber(_LayerName);
                                    long _TargLayCount = mdl_GIS_EA_Globals.GetSelectedFeatureCount(_TargetLayerNo);
                                    _Seconds = _Seconds + (decimal)(_TargLayCount / (double)_Speed);
                                }
                            }
                            // A fixed time per substation is added on top: 9 seconds when switches
                            // are included, otherwise 5. Example: 4 substations, no switches, and
                            // 2300 transformers give 20 + 4 × 5 = 40 seconds.
                            if (Sw_IsSelected)
                            {
                                _Seconds = _Seconds + _SubsSelCount * 9;
                            }
                            else
                            {
                                _Seconds = _Seconds + _SubsSelCount * 5;
                            }

                            // Clear selections...
                            mdl_GIS_EA_Globals.ClearSelection();
                            mdl_GIS_EA_Globals.ClearFlags();
                            // Refresh the map...
                            Activate();
                            System.Windows.Forms.Form.ActiveForm?.Refresh();
                            // The decimal total is passed to FormatHMSFromSeconds to produce the
                            // hh:mm:ss text shown to the user.
                            string _HMS = FormatHMSFromSeconds(_Seconds);
                            Interaction.MsgBox("The Compile Data process will take approximately (hh:mm:ss) =>  " + _HMS + "  ", MsgBoxStyle.OkOnly, "Approximate Compile Time");
                        }
                    }
                }
            }
            catch (Exception Err)
            {
                // Err.ToString includes the exception type and stack trace, and the '\r' char is
                // concatenated as text, not as a number.
                MessageBox.Show("Error: CalcSTDTimeButton_Click " + '\r' + Err.ToString());
            }
            finally
            {
                // Runs on every exit path, including the early return after a failed flag set, to
                // restore the cursor and redraw.
                Cursor = System.Windows.Forms.Cursors.Arrow;
                Activate();
                System.Windows.Forms.Form.ActiveForm?.Refresh();
            }
        }
    }

}
