/*
 * Gives the conversion form its public state properties, writes the loaded tables out as
 * comma-separated text or XML, and handles the toolbar and button clicks. The three export
 * routines each read one typed dataset table row by row and build one comma-joined line per row;
 * for the STD and MPT tables they can also strip "PC" and "SC" ID prefixes in set columns.
 * DataViewStd is shared state: CompileConToPC and the missing-parents button replace its
 * RowFilter, and the update button, the duplicate check and the illegal-character check read
 * whatever rows that filter leaves. The systems and phase-translation datasets round-trip between
 * the grids and two XML files through the save and load methods.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using System.Text;
using System.Linq;
using System.IO;
using System.Text.RegularExpressions;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static SYBELIA.cmp_pyxis_model_update;


namespace SYBELIA
{
    public partial class frm_GIS_EA_Conversion
    {
        #region Properties

        /// <summary>
        /// Each property in this region reads and writes its backing field directly, with no checks
        /// and no change notification.
        /// </summary>
        public string SetupName
        {
            get { return mNewSetupName; }
            set { mNewSetupName = value; }
        }

        public bool cancel
        {
            get { return mcancel; }
            set { mcancel = value; }
        }


        public string FieldName
        {
            get { return mFieldName; }
            set { mFieldName = value; }
        }

        public bool IsChecked
        {
            get { return mIsChecked; }
            set { mIsChecked = value; }
        }

        public string LayerName
        {
            get { return mLayerName; }
            set { mLayerName = value; }
        }



        public UpdateCompleteState SubstationProcessingStatus
        {
            get { return mSubstationUpdateState; }
            set { mSubstationUpdateState = value; }
        }

        public UpdateCompleteState RecloserProcessingStatus
        {
            get { return mRecloserUpdateState; }
            set { mRecloserUpdateState = value; }
        }

        public UpdateCompleteState FuseProcessingStatus
        {
            get { return mFuseUpdateState; }
            set { mFuseUpdateState = value; }
        }

        public UpdateCompleteState SectionalizerProcessingStatus
        {
            get { return mSectionalizerUpdateState; }
            set { mSectionalizerUpdateState = value; }
        }

        public UpdateCompleteState OverCurrentDeviceProcessingStatus
        {
            get { return mOverCurrentDeviceUpdateState; }
            set { mOverCurrentDeviceUpdateState = value; }
        }

        public UpdateCompleteState SwitchProcessingStatus
        {
            get { return mSwitchUpdateState; }
            set { mSwitchUpdateState = value; }
        }

        public UpdateCompleteState TransformerProcessingStatus
        {
            get { return mTransformerUpdateState; }
            set { mTransformerUpdateState = value; }
        }

        public UpdateCompleteState PrimaryLine1ProcessingStatus
        {
            get { return mPrimaryLine1UpdateState; }
            set { mPrimaryLine1UpdateState = value; }
        }

        public UpdateCompleteState PrimaryLine2ProcessingStatus
        {
            get { return mPrimaryLine2UpdateState; }
            set { mPrimaryLine2UpdateState = value; }
        }

        public UpdateCompleteState SecondaryLine1ProcessingStatus
        {
            get { return mSecondaryLine1UpdateState; }
            set { mSecondaryLine1UpdateState = value; }
        }

        public UpdateCompleteState SecondaryLine2ProcessingStatus
        {
            get { return mSecondaryLine2UpdateState; }
            set { mSecondaryLine2UpdateState = value; }
        }

        public UpdateCompleteState LeaderProcessingStatus
        {
            get { return mLeaderUpdateState; }
            set { mLeaderUpdateState = value; }
        }

        public UpdateCompleteState RegulatorProcessingStatus
        {
            get { return mRegulatorUpdateState; }
            set { mRegulatorUpdateState = value; }
        }

        public UpdateCompleteState CapacitorProcessingStatus
        {
            get { return mCapacitorUpdateState; }
            set { mCapacitorUpdateState = value; }
        }

        public UpdateCompleteState ConsumerProcessingStatus
        {
            get { return mConsumerUpdateState; }
            set { mConsumerUpdateState = value; }
        }

        public string CurrentSQLinstance
        {
            get { return mCurrentSQLinstance; }
            set { mCurrentSQLinstance = value; }
        }

        public string CurrentDatabaseName
        {
            get { return mCurrentDatabaseName; }
            set { mCurrentDatabaseName = value; }
        }
        #endregion



        #region Exports
        /// <summary>
        /// Writes tbl_STD as comma-separated text: first a header line with the current local date
        /// and time, then one line per row built from column 1 through the last column, so column 0
        /// is never written. Only columns 1 and 4 get prefix handling, and the two flags say
        /// whether the "PC" and "SC" prefixes are kept. Any exception is reported in a message box
        /// and the method returns without rethrowing.
        /// </summary>
        private void ExportSTD(string FilePath, bool PC_Prefix, bool SC_Prefix)
        {

            try
            {
                StreamWriter FileWriter;
                int Col0;
                // This is the index of the last column, so the loop bound below is inclusive.
                int ColCount = DataSetSTDfile1.tbl_STD.Columns.Count - 1;

                FileWriter = File.CreateText(FilePath);

                // DateTime.Now is turned into text with its default ToString, so the timestamp
                // format follows the current culture.
                string QT = "MILSOFT STD WM ASCII,001,GIS-2-EA,BLUEFIELD GRID CONSULTING," + DateTime.Now;
                FileWriter.WriteLine(QT);
                foreach (DataRow r in DataSetSTDfile1.tbl_STD.Rows)
                {
                    StringBuilder lb = new StringBuilder();

                    string StrCol0 = "";

                    for (int i = 1; i <= ColCount; i++)
                    {
                        if (i == 1)
                        {

                            // A blank or single-space cell becomes an empty field; DBNull also
                            // gives an empty string from ToString, so it takes the same path.
                            if (r[i].ToString() == "" | r[i].ToString() == " " || Information.IsDBNull(r[i]))
                            {
                                StrCol0 = "";
                            }
                            else
                            {
                                StrCol0 = r[i].ToString();
                            }

                            // The pattern match is case-sensitive (Binary). With PC_Prefix false
                            // the first three characters are dropped, so "PC_100" (length 6)
                            // becomes Right(value, 3) = "100".
                            if (LikeOperator.LikeString(StrCol0, "PC*", CompareMethod.Binary) & !PC_Prefix)
                            {
                                Col0 = StrCol0.Length;
                                StrCol0 = Strings.Right(StrCol0, Col0 - 3); // remove Prefix
                            }
                            else if (LikeOperator.LikeString(StrCol0, "SC*", CompareMethod.Binary) & !SC_Prefix)
                            {
                                Col0 = StrCol0.Length;
                                // With SC_Prefix false, "SC" is kept and only the third character
                                // is removed: "SC_200" (length 6) gives "SC" + "200" = "SC200".
                                StrCol0 = "SC" + Strings.Right(StrCol0, Col0 - 3); // remove Additional Prefix

                            }
                            lb.Append(StrCol0 + ",");

                        }
                        else if (i == 4)
                        {
                            // Column 4 gets the same blank handling and the same prefix rules as
                            // column 1.
                            if (r[i].ToString() == "" | r[i].ToString() == " " || Information.IsDBNull(r[i]))
                            {
                                StrCol0 = "";
                            }
                            else
                            {
                                StrCol0 = r[i].ToString();
                            }

                            if (LikeOperator.LikeString(StrCol0, "PC*", CompareMethod.Binary) & !PC_Prefix)
                            {
                                Col0 = StrCol0.Length;
                                StrCol0 = Strings.Right(StrCol0, Col0 - 3); // remove Prefix
                            }
                            else if (LikeOperator.LikeString(StrCol0, "SC*", CompareMethod.Binary) & !SC_Prefix)
                            {
                                Col0 = StrCol0.Length;
                                StrCol0 = "SC" + Strings.Right(StrCol0, Col0 - 3); // remove Additional Prefix

                            }
                            lb.Append(StrCol0 + ",");

                        }
                        else
                        {
                            // All other columns are written as their plain string value, with no
                            // quoting or escaping.
                            lb.Append(r[i].ToString() + ",");
                        }


                    }
                    //remove the last comma
                    lb.Replace(",", "", lb.Length - 1, 1);

                    // Every field is followed by a comma, and the Replace above is limited to the
                    // final character, so only the trailing comma is removed before the line is
                    // written.
                    FileWriter.WriteLine(lb.ToString());

                }
                // Close flushes the buffered text to the file.
                FileWriter.Close();
            }
            catch (Exception ex)
            {
                MessageBox.Show("ExportSTD " + ex.Message);
            }
        }

        /// <summary>
        /// Builds lines the same way as ExportSTD, but for Tbl_MPT: there is no header line, the
        /// loop starts at column 0 so every column is written, and prefix handling applies only to
        /// column 0.
        /// </summary>
        private void ExportMPT(string FilePath, bool PC_Prefix, bool SC_Prefix)
        {


            try
            {
                StreamWriter FileWriter;
                int ColCount = DataSetMPTfile1.Tbl_MPT.Columns.Count - 1;
                // File.CreateText overwrites any existing file at FilePath.
                FileWriter = File.CreateText(FilePath);
                foreach (DataRow r in DataSetMPTfile1.Tbl_MPT.Rows)
                {
                    StringBuilder lb = new StringBuilder();
                    string StrCol0 = "";

                    int Col0;
                    for (int i = 0; i <= ColCount; i++)
                    {
                        if (i == 0)
                        {
                            if (r[i].ToString() == "" | r[i].ToString() == " " || Information.IsDBNull(r[i]))
                            {
                                StrCol0 = "";
                            }
                            else
                            {
                                StrCol0 = r[i].ToString();
                            }

                            if (LikeOperator.LikeString(StrCol0, "PC*", CompareMethod.Binary) & !PC_Prefix)
                            {
                                Col0 = StrCol0.Length;
                                StrCol0 = Strings.Right(StrCol0, Col0 - 3); // remove Prefix
                            }
                            else if (LikeOperator.LikeString(StrCol0, "SC*", CompareMethod.Binary) & !SC_Prefix)
                            {
                                Col0 = StrCol0.Length;
                                StrCol0 = "SC" + Strings.Right(StrCol0, Col0 - 3); // remove Additional Prefix

                            }
                            lb.Append(StrCol0 + ",");

                        }
                        else
                        {
                            lb.Append(r[i].ToString() + ",");

                        }


                    }
                    //remove the last comma
                    lb.Replace(",", "", lb.Length - 1, 1);

                    FileWriter.WriteLine(lb.ToString());

                }
                FileWriter.Close();
            }
            catch (Exception ex)
            {
                MessageBox.Show("ExportMPT " + ex.Message);
            }
        }

        /// <summary>
        /// Writes tbl_SEQ with its own header line and no prefix handling; every column of each row
        /// that is not skipped is written.
        /// </summary>
        private void ExportSEQ(string FilePath)
        {


            try
            {
                StreamWriter FileWriter;
                int ColCount = DataSetSEQfile1.tbl_SEQ.Columns.Count - 1;
                FileWriter = File.CreateText(FilePath);
                string QT = "MILSOFT STD WM ASCII,EQUIPMENT,001,GIS-2-EA,BLUEFIELD GRID CONSULTING" + DateTime.Now;
                FileWriter.WriteLine(QT);
                foreach (DataRow r in DataSetSEQfile1.tbl_SEQ.Rows)
                {
                    // The match is case-sensitive and tests only column 0; a matching row is
                    // dropped whole, whatever its other cells hold.
                    if (LikeOperator.LikeString(r[0].ToString(), "MILSOFT*", CompareMethod.Binary))
                    {
                        // skip it already wrote it above
                    }
                    else
                    {

                        StringBuilder lb = new StringBuilder();
                        for (int i = 0; i <= ColCount; i++)
                        {
                            lb.Append(r[i].ToString() + ",");

                        }
                        //remove the last comma
                        lb.Replace(",", "", lb.Length - 1, 1);

                        FileWriter.WriteLine(lb.ToString());
                    }

                }
                FileWriter.Close();
            }
            catch (Exception ex)
            {
                MessageBox.Show("ExportSEQ " + ex.Message);
            }
        }
        #endregion

        #region Button Click Events

        /// <summary>
        /// Show opens the tool form modeless and returns at once, so several of these forms can be
        /// open beside this one.
        /// </summary>
        private void Btn_SubFlags_Click(object sender, EventArgs e)
        {
            frm_SubFlags frm = new frm_SubFlags();
            frm.Show();
        }

        private void BtnFlowCheck_Click(object sender, EventArgs e)
        {
            frm_FlowCheck frm = new frm_FlowCheck();
            frm.Show();
        }

        /// <summary>
        /// ShowDialog blocks this form until the split-lines dialog is closed; the flip-lines
        /// button below works the same way.
        /// </summary>
        private void BtnSplitLines_Click(object sender, EventArgs e)
        {
            frm_SplitLines frm = new frm_SplitLines();
            frm.ShowDialog();
        }

        private void BtnFlipLines_Click(object sender, EventArgs e)
        {
            frm_FlipLines frm = new frm_FlipLines();
            frm.ShowDialog();
        }

        private void Btn_CreateSLD_Click(object sender, EventArgs e)
        {
            Frm_CreateSLD frm = new Frm_CreateSLD();
            frm.Show();
        }

        /// <summary>
        /// For each consumer section ("Con*") in the current substation, walks up SectionParent
        /// links until it reaches a primary section ID starting with "PC", then records that
        /// consumer/primary pair in tbl_ConToPC.
        /// </summary>
        private void CompileConToPC()
        {
            try
            {

                // Restricts DataViewStd to the current substation. The filter stays set after this
                // method returns, so later readers of DataViewStd, such as HasDuplicates, see only
                // these rows until another filter is applied.
                DataViewStd.RowFilter = "A0 = '" + mSubTracker + "'";
                // Uses the MPT table to see relationships

                DataViewCoords.Sort = "SectionName";


                foreach (DataRowView rv in DataViewStd)
                {


                    if (LikeOperator.LikeString(rv["A1"].ToString(), "Con*", CompareMethod.Binary))
                    {
                        string SectionID = rv["A1"].ToString();
                        // The X12 value is captured here so that it can be stored with the
                        // consumer/primary pair.
                        string BillingCodeToMatch = rv["X12"].ToString();
                        // Get Parent ID from MPT
                        int intRowIndex; string parentID;
                        // Find searches on the SectionName sort key set above and returns -1 when
                        // the name is absent, so a consumer with no row in the coordinates view is
                        // skipped.
                        intRowIndex = DataViewCoords.Find(SectionID);
                        if (intRowIndex >= 0)
                        {
                            DataRowView dataRow; //create the DataRowView
                            dataRow = DataViewCoords[intRowIndex];
                            parentID = dataRow["SectionParent"].ToString();
                            // Loop until we have the first PC parent, up to 25 levels
                            for (int i = 1; i <= 25 && !LikeOperator.LikeString(parentID, "PC*", CompareMethod.Binary); i++)
                            {
                                int intRow; DataRowView drv;
                                // Each pass moves one level up. Example: Con7 has parent X, and X
                                // has parent PC3; the first lookup gives X, this pass finds X and
                                // reads PC3, and the loop condition then stops. A parent that is
                                // missing from the view ends the walk early.
                                intRow = DataViewCoords.Find(parentID);
                                if (intRow < 0)
                                {
                                    break;
                                }
                                drv = DataViewCoords[intRow];
                                parentID = drv["SectionParent"].ToString();
                            }

                            // Only chains that actually reached a "PC" section are recorded; capped
                            // or broken chains add nothing.
                            if (LikeOperator.LikeString(parentID, "PC*", CompareMethod.Binary))
                            {
                                // AddNew creates a row in the ConToPC view, and EndEdit commits it
                                // into the underlying table.
                                DataRowView newRow = DataViewConToPC.AddNew();
                                newRow["SubTracker"] = mSubTracker.ToString();
                                newRow["PCSectionName_ConParent"] = parentID;
                                newRow["ConSectionName"] = SectionID;
                                newRow["ConBillingCode"] = BillingCodeToMatch;

                                newRow.EndEdit();

                            }

                        }

                    }

                }

                // AcceptChanges marks the added rows as unchanged, so the table holds no pending
                // additions afterwards.
                DataSetSTDfile1.tbl_ConToPC.AcceptChanges();

            }
            catch (Exception)
            {
                // Any exception stops the scan. Rows committed before the failure stay in
                // tbl_ConToPC without AcceptChanges, and the exception's own message is not shown.
                MessageBox.Show("Error: CompileConToPC");
            }
        }


        private void Btn_Version_Click(object sender, EventArgs e)
        {
            Frm_Version frm = new Frm_Version();
            frm.ShowDialog();

        }

        private void Btn_MissingParents_Click(object sender, EventArgs e)
        {
            Frm_MissingParents frm = new Frm_MissingParents();

            // Isnull replaces a null A4 with the marker text, so this filter keeps only rows that
            // have no A4 value. Like CompileConToPC, it replaces DataViewStd's filter for every
            // later reader of the view.
            DataViewStd.RowFilter = "Isnull(A4,'Null Column') = 'Null Column'";
            // The grid is bound to the DataViewStd object itself, so later filter changes on that
            // view also change what this grid shows.
            frm.DGV_MissingParents.DataSource = DataViewStd;
            frm.DGV_MissingParents.Columns["A0"].Width = 30;
            frm.DGV_MissingParents.Columns["A1"].HeaderText = "Section ID";
            frm.DGV_MissingParents.Columns["A1"].Width = 205;
            frm.DGV_MissingParents.Columns["A2"].Visible = false;
            frm.DGV_MissingParents.Columns["A3"].HeaderText = "Phase";
            frm.DGV_MissingParents.Columns["A3"].Width = 75;
            frm.DGV_MissingParents.Columns["A4"].HeaderText = "Parent ID";
            frm.DGV_MissingParents.Columns["A4"].Width = 85;

            // Columns 5 through 34 are hidden by index, so the view must expose at least 35
            // columns.
            for (int i = 5; i <= 34; i++)
                frm.DGV_MissingParents.Columns[i].Visible = false;
            frm.Show();

        }

        private void Btn_ExportSTDasXML_Click(object sender, EventArgs e)
        {
          
            try
            {
                string SaveFileName = STD_XML_FileLoc("{*.xml}|*.xml", "Save STD as XML File");
                // An empty string from STD_XML_FileLoc means the dialog was cancelled, and then
                // nothing is written.
                if (SaveFileName != "")
                {
                    ExportSTDasXML(SaveFileName);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("Btn_ExportSTDasXML_Click " + ex.Message);

            }
        }

        /// <summary>
        /// Asks for a save path, starting in the folder remembered in the settings, and on OK
        /// stores that folder back for next time. Returns the full file name, or an empty string on
        /// cancel.
        /// </summary>
        private string STD_XML_FileLoc(string Filter, string Title)
        {
            // Reset clears any filter, title or file name left from an earlier use of the shared
            // dialog before the new values are set.
            SaveFileDialog1.Reset();
            SaveFileDialog1.Filter = Filter;
            SaveFileDialog1.Title = Title;

            SaveFileDialog1.InitialDirectory = My.Settings.Default.EXPORTSTDASXMLPATH;

            DialogResult result = SaveFileDialog1.ShowDialog();


            if (result == DialogResult.OK)
            {

                string filename = SaveFileDialog1.FileName;

                // The path is cut at the last slash or backslash: "C:\out\std.xml" gives index 6
                // and the folder "C:\out".
                int index = filename.LastIndexOfAny(new[] { '\\', '/' });

                string path = Strings.Left(filename, index);

                My.Settings.Default.EXPORTSTDASXMLPATH = path;

                // Save writes the setting to storage, so the folder is still remembered after a
                // restart.
                My.Settings.Default.Save();
                return SaveFileDialog1.FileName;

            }
            else
            {
                return "";
            }
        }

        private void ExportSTDasXML(string FilePath)
        {

            try
            {
                // WriteXml writes the table's rows as XML and replaces any existing file at that
                // path.
                DataSetSTDfile1.tbl_STD.WriteXml(FilePath);
            }
            catch (Exception ex)
            {
                MessageBox.Show("ExportSTDasXML " + ex.Message);
            }
        }
        #endregion
        #region EA Export Data Viewer Events

        #region Events to Hold
        /// <summary>
        /// Pending edits in the systems grid, its binding source, dataGridView9 and the phase
        /// binding source are committed before Validate, so typed-in values reach the datasets
        /// before they are written to the two XML files that LoadSystemsXML reads back.
        /// </summary>
        private void tbl_systemsBindingNavigatorSaveItem_Click(System.Object sender, System.EventArgs e)
        {

            tbl_systemsDataGridView.EndEdit();

            tbl_systemsBindingSource.EndEdit();
            dataGridView9.EndEdit();
            BS_phaseTranslation.EndEdit();
          
            this.Validate();
            ds_Systems_To_Update.WriteXml(mdl_GIS_EA_Globals.SYSTEMS_TO_UPDATE_XML);
            dsPhaseTranslation1.WriteXml(mdl_GIS_EA_Globals.PHASE_TRANSLATION_XML);
        }
        #endregion
        /// <summary>
        /// Runs the same commit-and-save steps as the binding navigator's save item.
        /// </summary>
        private void toolStripButton4_Click(System.Object sender, System.EventArgs e)
        {
           

            tbl_systemsDataGridView.EndEdit();
            
            tbl_systemsBindingSource.EndEdit();
            dataGridView9.EndEdit();
            BS_phaseTranslation.EndEdit();
           
           
            this.Validate();
            ds_Systems_To_Update.WriteXml(mdl_GIS_EA_Globals.SYSTEMS_TO_UPDATE_XML);
            dsPhaseTranslation1.WriteXml(mdl_GIS_EA_Globals.PHASE_TRANSLATION_XML);

        }

        /// <summary>
        /// Clear runs before ReadXml, so the loaded rows replace the current ones instead of being
        /// added to them. If a file is missing, that dataset is left as it is.
        /// </summary>
        private void LoadSystemsXML()
        {
            if (File.Exists(mdl_GIS_EA_Globals.SYSTEMS_TO_UPDATE_XML))
            {
                ds_Systems_To_Update.Clear();
                ds_Systems_To_Update.ReadXml(mdl_GIS_EA_Globals.SYSTEMS_TO_UPDATE_XML);

            }

            if (File.Exists(mdl_GIS_EA_Globals.PHASE_TRANSLATION_XML))
            {
                dsPhaseTranslation1.Clear();
                dsPhaseTranslation1.ReadXml(mdl_GIS_EA_Globals.PHASE_TRANSLATION_XML);

            }

        }
        /// <summary>
        /// Writes the rows shown in DataGridSTD as CSV: the first seven cells of each row are each
        /// wrapped in double quotes, in the same order as the header line.
        /// </summary>
        private void toolStripButton1_Click(System.Object sender, System.EventArgs e)
        {
            if (this.SF1.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                // Opened without append, so exporting to an existing file replaces the old
                // content.
                StreamWriter Writer = new StreamWriter(this.SF1.FileName, false);
                Writer.WriteLine("\"ElementID\",\"ElementTypeID\",\"ElementPhase\",\"ParentElementID\",\"XCoord\",\"YCoord\",\"SubstationID\"");
                this.Cursor = Cursors.WaitCursor;

                // Write Rows.
                foreach (DataGridViewRow Row in DataGridSTD.Rows)
                {
                    Writer.WriteLine("\"" + Row.Cells[0].Value.ToString() + "\",\"" + Row.Cells[1].Value.ToString()
                     + "\",\"" + Row.Cells[2].Value.ToString() + "\",\"" + Row.Cells[3].Value.ToString()
                    + "\",\"" + Row.Cells[4].Value.ToString() + "\",\"" + Row.Cells[5].Value.ToString()
                     + "\",\"" + Row.Cells[6].Value.ToString() + "\"");
                    // Flushing after every row pushes each line out to the file as soon as it is
                    // built.
                    Writer.Flush();
                }
                this.Cursor = Cursors.Default;
                Writer.Close();
                MessageBox.Show("Export Complete");
            }
        }

        /// <summary>
        /// Starts the update only when DataViewStd has rows under its current filter. Duplicate IDs
        /// are checked first, and illegal characters only when there are no duplicates; either
        /// finding logs "Update Aborted" and clears the status label.
        /// </summary>
        private void toolStripButton2_Click(System.Object sender, System.EventArgs e)
        {

            if (DataViewStd.Count != 0)
            {
                ListViewItem item = new ListViewItem("Starting Update Process...");
                StatusLabel.Text = "Running...";
                StatusLabel.ForeColor = Color.Red;
                item.BackColor = Color.Yellow;
                listView1.Items.Add(item);
                listView1.Items.Add("");
                // The blank item leaves a spacer line after each message, and EnsureVisible
                // scrolls the log to its end.
                listView1.Items[listView1.Items.Count - 1].EnsureVisible();

                if (HasDuplicates())
                {
                    ListViewItem item2 = new ListViewItem("Update Aborted");
                    item2.BackColor = Color.Pink;
                    listView1.Items.Add(item2);
                    listView1.Items.Add("");
                    StatusLabel.Text = "";

                    listView1.Items[listView1.Items.Count - 1].EnsureVisible();
                }
                else if (HasIllegalCharacters())
                {

                    ListViewItem item2 = new ListViewItem("Update Aborted");
                    item2.BackColor = Color.Pink;
                    listView1.Items.Add(item2);
                    listView1.Items.Add("");
                    StatusLabel.Text = "";
                    listView1.Items[listView1.Items.Count - 1].EnsureVisible();

                }
                else
                {
                    // This is reached only when both checks pass.
                    PrepareToUpdate();
                }
            }
            else
            {
                MessageBox.Show("There is no Data to Work With.");
                if (listView1.Items.Count > 0)
                {
                    listView1.Items[listView1.Items.Count - 1].EnsureVisible();
                }
            }
        }


        /// <summary>
        /// Checks column 1 of the rows visible in DataViewStd for repeated values and ignores
        /// DBNull. Example: the values A, B, A, A give items [A, B] and duplicates [A], so each
        /// repeated value is listed only once. List.Contains scans linearly, so the cost grows with
        /// the square of the row count.
        /// </summary>
        private bool HasDuplicates()
        {
            bool IsDup = false;
            DataTable tbl = DataViewStd.ToTable();

            List<string> items = new List<string>();
            List<string> duplicates = new List<string>();

            try
            {
                foreach (DataRow r in tbl.Rows)
                {

                    if (!Information.IsDBNull(r[1]))
                    {
                        if (items.Contains(r[1].ToString()) == false)
                        {
                            items.Add(r[1].ToString());
                        }
                        else if (duplicates.Contains(r[1].ToString()) == false)
                        {
                            duplicates.Add(r[1].ToString());
                        }
                    }

                }
                if (duplicates.Count() > 0)
                {
                    IsDup = true;
                }
            }

            catch (Exception ex)
            {
                // If the scan throws, IsDup is still false at this point, so the method returns
                // false.
                MessageBox.Show(ex.Message);
            }

            if (IsDup == true)
            {
                // The duplicate list opens in a modeless form, and the count is appended to the
                // text label2 already holds.
                frmDuplicates frm = new frmDuplicates();
                frm.listBox1.DataSource = duplicates;
                frm.label2.Text += duplicates.Count();
                frm.Show();
            }

            return IsDup;
        }

        /// <summary>
        /// Scans column 1 of every visible row for a literal asterisk (the regex escapes it). The
        /// scan does not stop at the first match, so one message box appears for each offending
        /// row.
        /// </summary>
        private bool HasIllegalCharacters()
        {
            bool hasIllegal = false;
            DataTable tbl = DataViewStd.ToTable();

            foreach (DataRow r in tbl.Rows)
            {

                if (!Information.IsDBNull(r[1]))
                {
                    if (Regex.IsMatch(r[1].ToString(), @"\*"))
                    {
                        MessageBox.Show("ElementID - " + r[1].ToString() + " has an Illegal Character");
                        hasIllegal = true;
                    }

                }
            }

            return hasIllegal;
        }
        /// <summary>
        /// Rewrites column A3 of every tbl_STD row, using the translation table's first column as
        /// the value to match and its second as the replacement, with an exact, case-sensitive
        /// string comparison. Mappings run in table order on values that may already have changed:
        /// with A→B followed by B→C, a row holding A ends as C.
        /// </summary>
        private void DoPhaseTranslation()
        {

            
            foreach (DataRow Row in dsPhaseTranslation1.tbl_phase_translation.Rows)
            {
                foreach (DataRow r in DataSetSTDfile1.tbl_STD.Rows)
                {

                    if (r["A3"].ToString() == Row[0].ToString())
                    {
                        r["A3"] = Row[1].ToString();

                    }
                }
            }
        }

        #endregion

    }
}
