/*
 * Reconciles map equipment names against model equipment names for the wizard's reconcile step,
 * and also holds a small seconds-to-clock formatter. FillUnresolvedEquipTbl collects each map
 * equipment row that has no same-named model row of the same type, and the two Fill…Tree methods
 * show the unresolved rows and the model rows as parallel trees of section, optional device group
 * and device. A saved .rec file can pair names automatically: the Open button only records its
 * path in mCurrentRecEquipPath and the settings, and the Apply button reloads it and moves the
 * matching tree nodes. BtnResolveEquip_Click then commits the pairing and enables the wizard's
 * Next button.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using ESRI.ArcGIS.ArcMapUI;
using ESRI.ArcGIS.Geodatabase;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using WizardBase;

namespace SYBELIA {
    public partial class frm_GIS_EA_Conversion {
        #region FormatHMSFromSeconds
        /// <summary>
        /// Builds an "HH:MM:SS" string by peeling off whole hours, then whole minutes, then
        /// rounding what remains; e.g. 3725.6 gives Hours 1, Minutes trunc(125.6/60)=2, seconds
        /// round(5.6)=6, so "01:02:06". Zero or negative input passes none of the tests and yields
        /// "00:00:00".
        /// </summary>
        private string FormatHMSFromSeconds(decimal Seconds) {
            try {
                string fHMSFromSeconds = "";
                decimal Hours = new decimal(0);
                decimal Minutes = new decimal(0);
                decimal DSeconds = new decimal(0);
                string Hours_Text = "00";
                string Minutes_Text = "00";
                string DSeconds_Text = "00";

                // Hours are only computed from 3600 up, so below that Hours stays 0 and the minute
                // and second steps subtract nothing; 100 hours or more print with all their
                // digits.
                if (Seconds > 3599) {
                    Hours = Decimal.Truncate(Seconds / 3600);
                    if (Hours < 10) {
                        Hours_Text = "0" + Hours.ToString();
                    } else {
                        Hours_Text = Hours.ToString();
                    }
                }

                if (Seconds > 59) {
                    Minutes = Decimal.Truncate((Seconds - (Hours * 3600)) / 60);
                    if (Minutes < 10) {
                        Minutes_Text = "0" + Minutes.ToString();
                    } else {
                        Minutes_Text = Minutes.ToString();
                    }
                }

                if (Seconds > 0) {
                    // Fractional seconds are rounded half away from zero, so 2.5 becomes 3, not
                    // the banker's 2.
                    DSeconds = Decimal.Round(Seconds - ((Hours * 3600) + (Minutes * 60)), 0, MidpointRounding.AwayFromZero);
                    if (DSeconds < 10) {
                        DSeconds_Text = "0" + DSeconds.ToString();
                    } else {
                        DSeconds_Text = DSeconds.ToString();
                    }
                }

                fHMSFromSeconds = Hours_Text + ":" + Minutes_Text + ":" + DSeconds_Text;
                return fHMSFromSeconds;
            } catch (Exception ex) {
                MessageBox.Show("Error: FormatHMSFromSeconds " + ex.Message);
            }
            // Reached only after an exception has been shown, so callers get an empty string
            // rather than a time.
            return "";
        }
        #endregion

        #region LoadReconcileEquipmentNames
        /// <summary>
        /// Called when the reconcile page is shown: with mCompileStdFlag set it rebuilds the
        /// unresolved table and both trees, shows the saved .rec path and keeps Next disabled until
        /// the user resolves. Otherwise Next is disabled only if reconciliation has not yet been
        /// done, and left as it is when it has.
        /// </summary>
        private void LoadReconcileEquipmentNames() {
            try {
                if (mCompileStdFlag) {
                    // The table has to be filled before the tree, because FillUnresolvedEquipTree
                    // reads DataViewUnresolvedEquip.
                    FillUnresolvedEquipTbl();
                    FillUnresolvedEquipTree();
                    FillModelEquipTree();
                    DisplayRecEquipFilePath(My.Settings.Default.RECEQUIPFILEPATH);
                    WizardControl1.NextButtonEnabled = false;
                    RoconcileRowfilters();
                } else if (mReconcileEquipFlag == false) {
                    WizardControl1.NextButtonEnabled = false;
                }
            } catch (Exception ex) {
                MessageBox.Show("Error: LoadReconcileEquipmentNames");
            }
        }
        #endregion

        #region CurrentRecEquipPath
        /// <summary>
        /// Copies the text box into mCurrentRecEquipPath and saves it as the remembered file path,
        /// so both the field RecEquipApply reads and the stored setting follow the text box. An
        /// empty box stores an empty path, which RecEquipApply then treats as a file that does not
        /// exist.
        /// </summary>
        private void CurrentRecEquipPath() {
            try {
                if (TxtRecEquipFile.Text != "") {
                    mCurrentRecEquipPath = TxtRecEquipFile.Text;
                } else {
                    mCurrentRecEquipPath = "";
                }

                My.Settings.Default.RECEQUIPFILEPATH = mCurrentRecEquipPath;
                My.Settings.Default.Save();
            } catch (Exception ex) {
                MessageBox.Show("Error: CurrentRecEquipPath");
            }
        }
        #endregion

        #region BtnRecEquipOpen_Click
        /// <summary>
        /// Only records the chosen file; nothing in the trees changes until RecEquipApply runs from
        /// the Apply button.
        /// </summary>
        private void BtnRecEquipOpen_Click(object sender, EventArgs e) {
            try {
                string fFile = GetFileRecEquip("{*.rec}|*.rec", "Find Reconciled Equipment .REC File");
                // GetFileRecEquip returns an empty string when the dialog is cancelled, so the
                // text box and saved path are left untouched.
                if (fFile == "")
                    return;
                TxtRecEquipFile.Text = fFile;

                CurrentRecEquipPath();

                Interaction.MsgBox("The opened .rec file will not be applied until the Apply Button is pressed", Constants.vbOKOnly, "Apply .REC");
            } catch (Exception ex) {
                MessageBox.Show("Error: BtnRecEquipOpen_Click");
            }
        }

        /// <summary>
        /// Shows the shared open dialog starting in the last used folder and, on OK, saves both the
        /// folder and the full file name before returning the file name. Reset clears any filter,
        /// title or file name left from an earlier use of the same dialog.
        /// </summary>
        private string GetFileRecEquip(string Filter, string Title) {
            OpenFileDialogSetup.Reset();
            OpenFileDialogSetup.Filter = Filter;
            OpenFileDialogSetup.Title = Title;
            OpenFileDialogSetup.InitialDirectory = My.Settings.Default.RECEQUIPPATH;

            if (OpenFileDialogSetup.ShowDialog() == DialogResult.OK) {
                string fFileName = OpenFileDialogSetup.FileName;
                // The folder is everything before the last backslash or slash and is saved as the
                // next start folder. A name with neither gives -1 here.
                int LastSlash = fFileName.LastIndexOfAny(new[] { '\\', '/' });
                string fDir = Strings.Left(fFileName, LastSlash);
                My.Settings.Default.RECEQUIPPATH = fDir;
                My.Settings.Default.RECEQUIPFILEPATH = fFileName;
                My.Settings.Default.Save();
                return OpenFileDialogSetup.FileName;
            }
            return "";
        }
        #endregion

        #region BtnRecEquipApply_Click
        /// <summary>
        /// Syncs the path from the text box first, so a path typed by hand, not just one picked
        /// through Open, is the one applied.
        /// </summary>
        private void BtnRecEquipApply_Click(object sender, EventArgs e) {
            try {
                CurrentRecEquipPath();
                RecEquipApply();
            } catch (Exception ex) {
                MessageBox.Show("Error: BtnRecEquipApply_Click");
            }
        }

        /// <summary>
        /// Replays a saved .rec pairing: each resolved row is matched to an unresolved tree node by
        /// section text and map name, and to a model node in the same section by model name. Each
        /// match adds the unresolved name as a red child under the model node, turns the model node
        /// blue and removes the unresolved node. Indexes are stepped back after each removal so the
        /// loops keep visiting the sibling that shifts into the freed slot.
        /// </summary>
        private void RecEquipApply() {
            try {
                // The resolved table is emptied before ReadXml so rows from an earlier apply are
                // not kept alongside the new file's rows.
                DataSetReconcileEquip1.tbl_ResolvedEquip.Clear();

                if (System.IO.File.Exists(mCurrentRecEquipPath)) {
                    DataSetReconcileEquip1.tbl_ResolvedEquip.ReadXml(mCurrentRecEquipPath);
                    Int32 SectionCount = TreeViewUnresolvedEquip.Nodes[0].Nodes.Count;
                    for (Int32 Section = 0; Section <= SectionCount - 1; Section++) {
                        string UnresSecDesc = TreeViewUnresolvedEquip.Nodes[0].Nodes[Section].Text;
                        Int32 UnresDeviceCount = TreeViewUnresolvedEquip.Nodes[0].Nodes[Section].Nodes.Count;
                        Int32 qUnresDeviceCount = 0;
                        Int32 UnDev = 0;
                        // UnDev and UnresDeviceCount are adjusted by hand inside the loop as nodes
                        // are removed, which is why this is a while loop and not a for loop over a
                        // fixed count.
                        while (UnDev <= (UnresDeviceCount - 1) & qUnresDeviceCount >= 0) {
                            string UnresDeviceDesc = TreeViewUnresolvedEquip.Nodes[0].Nodes[Section].Nodes[UnDev].Text;
                            foreach (DataSetReconcileEquip.tbl_ResolvedEquipRow RecEquipRow in DataSetReconcileEquip1.tbl_ResolvedEquip) {
                                // A row applies only to the section whose tree text equals its
                                // ResEquipDescription, so section names in the file must match the
                                // tree headings exactly.
                                if (RecEquipRow["ResEquipDescription"].ToString() == UnresSecDesc) {
                                    if (Convert.ToInt32(RecEquipRow["ResEquipType"]) != 10) {
                                        // Plain devices match by exact name; "Empty Fields" rows
                                        // match on the first 17 characters, because the tree adds
                                        // a parenthesised suffix to those names, so only "Empty
                                        // Fields (" plus three more characters have to agree.
                                        if (RecEquipRow["ResMapEquipName"].ToString() == UnresDeviceDesc | (Operators.LikeString(RecEquipRow["ResMapEquipName"].ToString(), "Empty Fields*", Constants.vbBinaryCompare) ? Strings.Left(RecEquipRow["ResMapEquipName"].ToString(), 17) == Strings.Left(UnresDeviceDesc, 17) : false)) {
                                            Int32 ModelSectionCount = TreeViewModelEquip.Nodes[0].Nodes.Count;
                                            for (Int32 MODSec = 0; MODSec <= ModelSectionCount - 1; MODSec++) {
                                                string ModSecDesc = TreeViewModelEquip.Nodes[0].Nodes[MODSec].Text;
                                                if (ModSecDesc == UnresSecDesc) {
                                                    Int32 ModelDeviceCount = TreeViewModelEquip.Nodes[0].Nodes[MODSec].Nodes.Count;
                                                    for (Int32 MODDev = 0; MODDev <= ModelDeviceCount - 1; MODDev++) {
                                                        string ModModDesc = TreeViewModelEquip.Nodes[0].Nodes[MODSec].Nodes[MODDev].Text;
                                                        if (RecEquipRow["ResModelEquipName"].ToString() == ModModDesc) {
                                                            var nTreeNode = new TreeNode();
                                                            nTreeNode.Text = UnresDeviceDesc;
                                                            nTreeNode.ForeColor = Color.Red;
                                                            TreeNode MERecordNode = TreeViewModelEquip.Nodes[0].Nodes[MODSec].Nodes[MODDev];
                                                            MERecordNode.ForeColor = Color.Blue;
                                                            MERecordNode.Nodes.Add(nTreeNode);
                                                            TreeNode UERecordNode = TreeViewUnresolvedEquip.Nodes[0].Nodes[Section].Nodes[UnDev];
                                                            UERecordNode.Remove();
                                                            // Stepping back one lets the advance at the end of
                                                            // the loop land on the same index again, now holding
                                                            // the next sibling; e.g. removing index 0 of 3
                                                            // leaves UnDev -1 and count 2, and the advance
                                                            // brings UnDev back to 0.
                                                            UnDev = UnDev - 1;
                                                            if (UnresDeviceCount >= 1)
                                                                UnresDeviceCount = UnresDeviceCount - 1;
                                                            break;
                                                        }
                                                    }
                                                    // Section texts are unique at this level, so once
                                                    // the matching model section has been searched the
                                                    // other sections need not be.
                                                    break;
                                                }
                                            }
                                            // Leaves the scan of .rec rows for this device as soon
                                            // as one row's map name matches, so later rows for the
                                            // same device are not tried.
                                            break;
                                        }
                                    } else if (Convert.ToInt32(RecEquipRow["ResEquipType"]) == 10) {
                                        Int32 UnresTempDeviceCount = TreeViewUnresolvedEquip.Nodes[0].Nodes[Section].Nodes[UnDev].Nodes.Count;
                                        Int32 UDev = 0;
                                        while (UDev <= UnresTempDeviceCount - 1) {
                                            string UnresTempDeviceDesc = TreeViewUnresolvedEquip.Nodes[0].Nodes[Section].Nodes[UnDev].Nodes[UDev].Text;
                                            if (RecEquipRow["ResMapEquipName"].ToString() == UnresTempDeviceDesc | (Operators.LikeString(RecEquipRow["ResMapEquipName"].ToString(), "Empty Fields*", Constants.vbBinaryCompare) ? Strings.Left(RecEquipRow["ResMapEquipName"].ToString(), 17) == Strings.Left(UnresTempDeviceDesc, 17) : false)) {
                                                Int32 ModelSectionCount = TreeViewModelEquip.Nodes[0].Nodes.Count;
                                                for (Int32 MODSec = 0; MODSec <= ModelSectionCount - 1; MODSec++) {
                                                    string ModSecDesc = TreeViewModelEquip.Nodes[0].Nodes[MODSec].Text;
                                                    if (ModSecDesc == UnresSecDesc) {
                                                        Int32 ModelDeviceCount = TreeViewModelEquip.Nodes[0].Nodes[MODSec].Nodes.Count;
                                                        for (Int32 MODDev = 0; MODDev <= ModelDeviceCount - 1; MODDev++) {
                                                            Int32 ModelDeviceSubCount = TreeViewModelEquip.Nodes[0].Nodes[MODSec].Nodes[MODDev].Nodes.Count;
                                                            for (Int32 MODSubDev = 0; MODSubDev <= ModelDeviceSubCount - 1; MODSubDev++) {
                                                                string ModTempDesc = TreeViewModelEquip.Nodes[0].Nodes[MODSec].Nodes[MODDev].Nodes[MODSubDev].Text;
                                                                if (RecEquipRow["ResModelEquipName"].ToString() == ModTempDesc) {
                                                                    var nTreeNode = new TreeNode();
                                                                    nTreeNode.Text = UnresTempDeviceDesc;
                                                                    nTreeNode.ForeColor = Color.Red;
                                                                    TreeNode MERecordNode = TreeViewModelEquip.Nodes[0].Nodes[MODSec].Nodes[MODDev].Nodes[MODSubDev];
                                                                    MERecordNode.ForeColor = Color.Blue;
                                                                    MERecordNode.Nodes.Add(nTreeNode);
                                                                    TreeNode UERecordNode = TreeViewUnresolvedEquip.Nodes[0].Nodes[Section].Nodes[UnDev].Nodes[UDev];
                                                                    UERecordNode.Remove();
                                                                    Int32 SubDeviceCount = TreeViewUnresolvedEquip.Nodes[0].Nodes[Section].Nodes[UnDev].Nodes.Count;
                                                                    // When the last child of a device group has been
                                                                    // moved, the emptied group node is removed too, and
                                                                    // qUnresDeviceCount records it so the outer index
                                                                    // can be corrected after the row scan.
                                                                    if (SubDeviceCount == 0) {
                                                                        TreeNode UERecordNode1 = TreeViewUnresolvedEquip.Nodes[0].Nodes[Section].Nodes[UnDev];
                                                                        UERecordNode1.Remove();
                                                                        qUnresDeviceCount = qUnresDeviceCount + 1;
                                                                    }
                                                                    // Same step-back as for plain devices, at the child
                                                                    // level, so the advance at the end of this loop
                                                                    // revisits the freed index.
                                                                    UDev = UDev - 1;
                                                                    if (UnresTempDeviceCount >= 1)
                                                                        UnresTempDeviceCount = UnresTempDeviceCount - 1;
                                                                    break;
                                                                }
                                                            }
                                                        }
                                                    }
                                                }
                                            }
                                            if (UnresTempDeviceCount < 1)
                                                break;
                                            // Stops once the next index would pass the last
                                            // remaining child, since the count shrinks as children
                                            // are removed.
                                            if (UDev + 1 > UnresTempDeviceCount - 1)
                                                break;
                                            UDev = UDev + 1;
                                        }
                                        // The group node at UnDev is gone, so further .rec rows
                                        // must not index into it; the row scan ends here.
                                        if (qUnresDeviceCount > 0)
                                            break;
                                    }
                                }
                            }

                            if (qUnresDeviceCount > 0) {
                                // Shifts the outer index and count back by the number of removed
                                // group nodes so the next step lands on the group that moved up
                                // into their place.
                                UnDev = UnDev - qUnresDeviceCount;
                                if (UnresDeviceCount >= qUnresDeviceCount)
                                    UnresDeviceCount = UnresDeviceCount - qUnresDeviceCount;
                                qUnresDeviceCount = 0;
                            }

                            if (UnresDeviceCount < 1)
                                break;
                            if (UnDev + 1 > UnresDeviceCount - 1)
                                break;
                            UnDev = UnDev + 1;
                        }
                    }
                }
            } catch (Exception ex) {
                // An index past the end of a tree node collection raises
                // ArgumentOutOfRangeException, whose message starts this way; it is shown as a
                // warning that the file lists more equipment than the tree, and any other failure
                // is shown as an error.
                if (Operators.LikeString(ex.Message, "Specified argument was out of the range*", Constants.vbBinaryCompare)) {
                    Interaction.MsgBox("Warning: Additional equipment was found in the .rec file than is listed in the current Unresolved Equipment List.", Constants.vbOKOnly, "File Discrepancy Warning");
                } else {
                    MessageBox.Show("Error: RecEquipApply " + ex.Message);
                }
            }
        }
        #endregion

        #region BtnResolveEquip_Click
        /// <summary>
        /// Commits the reconciliation in order: build the resolved table, rewrite names and empty
        /// fields in the STD data, reapply the row filters, accept the STD changes and save the
        /// .rec path. Only after all of these succeed are Next enabled and mReconcileEquipFlag set,
        /// so LoadReconcileEquipmentNames later keeps Next enabled.
        /// </summary>
        private void BtnResolveEquip_Click(object sender, EventArgs e) {
            try {
                Cursor = Cursors.WaitCursor;
                FillResolvedEquipTbl();
                ModifySTDEquipNames();
                ModifySTDEmptyFields();
                RoconcileRowfilters();
                DataSetSTDfile1.AcceptChanges();
                CurrentRecEquipPath();
                WizardControl1.NextButtonEnabled = true;
                mReconcileEquipFlag = true;
                Cursor = Cursors.Arrow;
            } catch (Exception ex) {
                MessageBox.Show("Error: BtnResolveEquip_Click");
            } finally {
                // The finally block restores the cursor even when one of the steps throws and only
                // the error message is shown.
                Cursor = Cursors.Arrow;
            }
        }
        #endregion

        #region FillModelEquipTbl
        /// <summary>
        /// Rebuilds tbl_ModelEquip from the SEQ rows: A2 gives the equipment type, A1 the name, and
        /// the description is g_EquipArray indexed by that type. The loop starts at row 1, so row 0
        /// of tbl_SEQ is never copied.
        /// </summary>
        private void FillModelEquipTbl() {
            try {
                DataSetReconcileEquip1.tbl_ModelEquip.Clear();

                for (Int32 SEQRowCount = 1; SEQRowCount <= DataSetSEQfile1.tbl_SEQ.Count - 1; SEQRowCount++) {
                    var SEQRow = DataSetSEQfile1.tbl_SEQ.Rows[SEQRowCount];
                    DataRowView NewModelEquipRow = DataViewModelEquip.AddNew();

                    NewModelEquipRow["ModelEquipType"] = SEQRow["A2"];
                    // Only type 10 rows carry a device group, taken from X3; other types leave
                    // ModelDeviceGroup unset, and FillModelEquipTree reads it only for type 10.
                    if (Convert.ToInt32(SEQRow["A2"]) == 10) {
                        NewModelEquipRow["ModelDeviceGroup"] = SEQRow["X3"];
                    }
                    NewModelEquipRow["ModelEquipDescription"] = mdl_GIS_EA_Globals.g_EquipArray[Convert.ToInt32(SEQRow["A2"])];
                    NewModelEquipRow["ModelEquipName"] = SEQRow["A1"];
                    // EndEdit commits the row created by AddNew; without it the new row would stay
                    // pending in the view.
                    NewModelEquipRow.EndEdit();
                }
            } catch (Exception ex) {
                MessageBox.Show("FillModelEquipTbl");
            }
        }
        #endregion

        #region FillUnresolvedEquipTbl
        /// <summary>
        /// For each type 1 to 11, every map row whose name has no exact match among the model rows
        /// of the same type becomes one unresolved row; duplicate map names each give their own
        /// row. Both views are left filtered to type 11 when the loop ends.
        /// </summary>
        private void FillUnresolvedEquipTbl() {
            try {
                DataSetReconcileEquip1.tbl_UnresolvedEquip.Clear();

                for (Int32 SectionRow = 1; SectionRow <= 11; SectionRow++) {
                    Int32 Found = 0;
                    // The type number is quoted in the filter, so the column is compared as text,
                    // e.g. "MapEquipType = '3'".
                    DataViewMapEquip.RowFilter = "MapEquipType = '" + SectionRow + "'";
                    DataViewModelEquip.RowFilter = "ModelEquipType = '" + SectionRow + "'";

                    foreach (DataRowView MMRow in DataViewMapEquip) {
                        foreach (DataRowView MDLRow in DataViewModelEquip) {
                            if (MMRow["MapEquipName"].ToString() == MDLRow["ModelEquipName"].ToString()) {
                                Found = 1;
                                break;
                            }
                        }

                        if (Found == 0) {
                            DataRowView ThisNewRow = DataViewUnresolvedEquip.AddNew();
                            ThisNewRow["UnresolvedSectionType"] = MMRow["MapSectionType"];
                            ThisNewRow["UnresolvedDeviceGroup"] = MMRow["MapDeviceGroup"];
                            ThisNewRow["UnresolvedEquipType"] = MMRow["MapEquipType"];
                            ThisNewRow["UnresolvedEquipDescription"] = MMRow["MapEquipDescription"];
                            ThisNewRow["UnresolvedEquipName"] = MMRow["MapEquipName"];
                            ThisNewRow.EndEdit();
                        }
                        // Found is cleared for each map row, so one matched row does not mark the
                        // rows after it as matched.
                        Found = 0;
                    }
                }

                // AcceptChanges marks the new unresolved rows unchanged, so they do not appear as
                // pending additions later on.
                DataSetReconcileEquip1.AcceptChanges();
            } catch (Exception ex) {
                MessageBox.Show("Error: FillUnresolvedEquipTbl");
            }
        }
        #endregion

        #region FillUnresolvedEquipTree
        /// <summary>
        /// Builds the unresolved tree as root, then one section node per type with rows, keyed by
        /// type number and labelled with the first row's description; type 10 gets device-group
        /// nodes for groups 0 to 7 between section and devices. The tree's node layout is what
        /// RecEquipApply and the drag handler depend on.
        /// </summary>
        private void FillUnresolvedEquipTree() {
            try {
                TreeViewUnresolvedEquip.Nodes.Clear();
                DataRowView fCurrentItem;
                TreeNode RootNode = new TreeNode();
                RootNode.Text = "UNRESOLVED EQUIPMENT LIST";
                TreeViewUnresolvedEquip.Nodes.Add(RootNode);

                for (Int32 SectionCnt = 1; SectionCnt <= 11; SectionCnt++) {
                    DataViewUnresolvedEquip.RowFilter = "UnresolvedEquipType = '" + SectionCnt + "'";
                    Int32 UTyCount = DataViewUnresolvedEquip.Count;
                    if (UTyCount > 0) {
                        TreeNode SectionTreeNode = new TreeNode();
                        SectionTreeNode.Text = DataViewUnresolvedEquip[0]["UnresolvedEquipDescription"].ToString();
                        SectionTreeNode.Tag = DataViewUnresolvedEquip[0]["UnresolvedEquipType"];
                        SectionTreeNode = TreeViewUnresolvedEquip.Nodes[0].Nodes.Add(SectionTreeNode.Tag.ToString(), SectionTreeNode.Text);
                        // DeviceNode is reused only for its Text; Nodes.Add(string) creates a new
                        // node for each device, so no node is shared.
                        TreeNode DeviceNode = new TreeNode();

                        if (SectionCnt == 10) {
                            for (Int32 DeviceGroupCount = 0; DeviceGroupCount <= 7; DeviceGroupCount++) {
                                // Narrows the type 10 filter to one device group at a time; the
                                // filter is reset to the next type when the outer loop moves on.
                                DataViewUnresolvedEquip.RowFilter = "UnresolvedEquipType = '" + SectionCnt + "' AND " + "UnresolvedDeviceGroup = '" + DeviceGroupCount + "'";
                                Int32 tempUTyCount = DataViewUnresolvedEquip.Count;
                                if (tempUTyCount > 0) {
                                    TreeNode DevGrpTreeNode = new TreeNode();
                                    DevGrpTreeNode.Text = mdl_GIS_EA_Globals.g_EquipDeviceGroup[DeviceGroupCount].ToString();
                                    DevGrpTreeNode.Tag = DataViewUnresolvedEquip[0]["UnresolvedDeviceGroup"];
                                    DevGrpTreeNode = SectionTreeNode.Nodes.Add(DevGrpTreeNode.Tag.ToString(), DevGrpTreeNode.Text);
                                    foreach (DataRowView fCurrentItem_loopVariable in DataViewUnresolvedEquip) {
                                        fCurrentItem = fCurrentItem_loopVariable;
                                        DataRowView dr = fCurrentItem;
                                        // "Empty Fields" entries get a suffix with the group name
                                        // and the value from mEquipEmptyDeviceFields for that
                                        // group, which is why RecEquipApply compares only their
                                        // first 17 characters.
                                        if (dr["UnresolvedEquipName"].ToString() == "Empty Fields") {
                                            Int32 EFDeviceGroup = Convert.ToInt32(dr["UnresolvedDeviceGroup"]);
                                            DeviceNode.Text = dr["UnresolvedEquipName"].ToString() + " (" + mdl_GIS_EA_Globals.g_EquipDeviceGroup[EFDeviceGroup] + ": " + mEquipEmptyDeviceFields[EFDeviceGroup] + ")";
                                        } else {
                                            DeviceNode.Text = dr["UnresolvedEquipName"].ToString();
                                        }
                                        DevGrpTreeNode.Nodes.Add(DeviceNode.Text);
                                    }
                                }
                            }
                        } else {
                            foreach (DataRowView fCurrentItem_loopVariable in DataViewUnresolvedEquip) {
                                fCurrentItem = fCurrentItem_loopVariable;
                                DataRowView dr = fCurrentItem;
                                if (dr["UnresolvedEquipName"].ToString() == "Empty Fields") {
                                    // Outside type 10 the suffix uses the section name and
                                    // mEquipEmptyFields indexed by the section number.
                                    DeviceNode.Text = dr["UnresolvedEquipName"].ToString() + " (" + mdl_GIS_EA_Globals.g_EquipArray[SectionCnt] + ": " + mEquipEmptyFields[SectionCnt] + ")";
                                } else {
                                    DeviceNode.Text = dr["UnresolvedEquipName"].ToString();
                                }
                                SectionTreeNode.Nodes.Add(DeviceNode.Text);
                            }
                        }
                    }
                }
                // Only the root is expanded, so section nodes show but stay collapsed.
                TreeViewUnresolvedEquip.Nodes[0].Expand();
            } catch (Exception ex) {
                MessageBox.Show("Error: FillUnresolvedEquipTree");
            }
        }
        #endregion

        #region FillModelEquipTree
        /// <summary>
        /// Mirrors FillUnresolvedEquipTree for the model rows, with the same root, section and type
        /// 10 group layout but no "Empty Fields" suffixes. RecEquipApply looks model nodes up by
        /// position in this same layout.
        /// </summary>
        private void FillModelEquipTree() {
            try {
                TreeViewModelEquip.Nodes.Clear();
                DataRowView fCurrentItem;
                TreeNode RootNode = new TreeNode();
                RootNode.Text = "MODEL EQUIPMENT LIST";
                TreeViewModelEquip.Nodes.Add(RootNode);

                for (Int32 SectionCnt = 1; SectionCnt <= 11; SectionCnt++) {
                    DataViewModelEquip.RowFilter = "ModelEquipType = '" + SectionCnt + "'";
                    Int32 MTyCount = DataViewModelEquip.Count;
                    if (MTyCount > 0) {
                        TreeNode SectionTreeNode = new TreeNode();
                        SectionTreeNode.Text = DataViewModelEquip[0]["ModelEquipDescription"].ToString();
                        SectionTreeNode.Tag = DataViewModelEquip[0]["ModelEquipType"];
                        SectionTreeNode = TreeViewModelEquip.Nodes[0].Nodes.Add(SectionTreeNode.Tag.ToString(), SectionTreeNode.Text);
                        TreeNode DevGrpTreeNode = new TreeNode();
                        TreeNode DeviceNode = new TreeNode();

                        if (SectionCnt == 10) {
                            for (Int32 DeviceGroupCount = 0; DeviceGroupCount <= 7; DeviceGroupCount++) {
                                DataViewModelEquip.RowFilter = "ModelEquipType = '" + SectionCnt + "' AND " + "ModelDeviceGroup = '" + DeviceGroupCount + "'";
                                Int32 tempMTyCount = DataViewModelEquip.Count;
                                if (tempMTyCount > 0) {
                                    DevGrpTreeNode = new TreeNode();
                                    DevGrpTreeNode.Text = mdl_GIS_EA_Globals.g_EquipDeviceGroup[DeviceGroupCount].ToString();
                                    DevGrpTreeNode.Tag = DataViewModelEquip[0]["ModelDeviceGroup"];
                                    DevGrpTreeNode = SectionTreeNode.Nodes.Add(DevGrpTreeNode.Tag.ToString(), DevGrpTreeNode.Text);
                                    foreach (DataRowView fCurrentItem_loopVariable in DataViewModelEquip) {
                                        fCurrentItem = fCurrentItem_loopVariable;
                                        DataRowView dr = fCurrentItem;
                                        DeviceNode.Text = dr["ModelEquipName"].ToString();
                                        DevGrpTreeNode.Nodes.Add(DeviceNode.Text);
                                    }
                                }
                            }
                        } else {
                            foreach (DataRowView fCurrentItem_loopVariable in DataViewModelEquip) {
                                fCurrentItem = fCurrentItem_loopVariable;
                                DataRowView dr = fCurrentItem;
                                DeviceNode.Text = dr["ModelEquipName"].ToString();
                                SectionTreeNode.Nodes.Add(DeviceNode.Text);
                            }
                        }
                    }
                }
                TreeViewModelEquip.Nodes[0].Expand();
            } catch (Exception ex) {
                MessageBox.Show("Error: FillModelEquipTree");
            }
        }
        #endregion

        #region TreeViewUnresolvedEquip_ItemDrag
        /// <summary>
        /// Lets only device leaves be dragged: a node whose text equals a section name in
        /// g_EquipArray, a device-group name or the root label starts its drag with no allowed
        /// effect. The check uses TreeNode.ToString, which gives "TreeNode: " followed by the text,
        /// so a device whose name equals a heading name is blocked as well.
        /// </summary>
        private void TreeViewUnresolvedEquip_ItemDrag(object sender, ItemDragEventArgs e) {
            Int32 node_match = 0;
            Int32 EGCount = 0;

            for (Int32 SectionCount = 0; SectionCount <= mdl_GIS_EA_Globals.g_EquipArray.Length - 1; SectionCount++) {
                if (e.Item.ToString() == "TreeNode: " + mdl_GIS_EA_Globals.g_EquipArray[SectionCount]) {
                    node_match = 1;
                    break;
                }
            }

            if (node_match == 0) {
                for (EGCount = 0; EGCount <= mdl_GIS_EA_Globals.g_EquipDeviceGroup.Length - 1; EGCount++) {
                    if (e.Item.ToString() == "TreeNode: " + mdl_GIS_EA_Globals.g_EquipDeviceGroup[EGCount]) {
                        node_match = 1;
                        break;
                    }
                }
            }

            if (node_match == 0) {
                if (e.Item.ToString() == "TreeNode: " + "UNRESOLVED EQUIPMENT LIST") {
                    node_match = 1;
                }
            }

            if (node_match == 0) {
                // Move is the effect a drop on the model tree can take, through
                // TreeViewModelEquip_DragEnter.
                DoDragDrop(e.Item, DragDropEffects.Move);
            } else {
                DoDragDrop(e.Item, DragDropEffects.None);
            }
        }
        #endregion

        #region TreeViewModelEquip_DragEnter
        /// <summary>
        /// Accepts whatever effect the drag source allowed, so a heading started with None shows
        /// the no-drop cursor over the model tree while a device leaf shows Move.
        /// </summary>
        private void TreeViewModelEquip_DragEnter(object sender, DragEventArgs e) {
            e.Effect = e.AllowedEffect;
        }
        #endregion
    }
}
