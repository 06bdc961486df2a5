/*
 * Drives the per-system model update on the form. Completion callbacks for the data translation
 * and for the regulator, capacitor and consumer updates write their outcome to listView1 and copy
 * their result into per-process status fields. timer1_Tick polls those fields through
 * GetProcessingStatus for each process in StatusList and acts once none is Unknown: it halts if
 * any failed, or else offers to transfer the prepared model to the server. UpdateServerComplete
 * then runs geometry commands on SQL and can restart the prediction engine named in the grid row.
 * CurrentSystemNumber is a 1-based index into tbl_systemsDataGridView rows, set to 1 when
 * translation succeeds and advanced after each system before MainEntryPoint is called again.
 */
#pragma warning disable 1591

namespace SYBELIA
{
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Drawing;
    using System.Text.RegularExpressions;
    using System.Windows.Forms;

    partial class frm_GIS_EA_Conversion
    {
        /// <summary>
        /// One value per element kind whose update result is tracked. GetProcessingStatus maps each
        /// value to its own status field, so a new value needs a matching field and a case there,
        /// or it reads as null.
        /// </summary>
        public enum ProcessType
        {
            Substation,
            Recloser,
            Fuse,
            Sectionalizer,
            OverCurrentDevice,
            Switch,
            PrimaryLine1,
            PrimaryLine2,
            SecondaryLine1,
            SecondaryLine2,
            Leader,
            Regulator,
            Capacitor,
            Transformer,
            Consumer
        }

        public delegate void TranslateDataset(DataTable _ds);

        public delegate void UpdateElements(Ds_Process_Elements _ds, List<string> _seclist);

        /// <summary>
        /// Matches the signature of cmp_pyxis_model_update.TransferInNewModel, which timer1_Tick
        /// wraps in this delegate and invokes with CurrentSubstationList.
        /// </summary>
        public delegate void UpdateServer(List<string> _sublist);

        /// <summary>
        /// Called when the regulator update reports back. Only Complete and Failed add a log line,
        /// with a failure highlighted pink and a blank line scrolled into view. Any other state is
        /// still copied into RegulatorProcessingStatus, and an Unknown copied there keeps
        /// timer1_Tick waiting.
        /// </summary>
        internal void UpdateRegulatorsComplete()
        {
            switch (RegulatorUpdate.ProcessRegulatorStatus)
            {
                case cmp_pyxis_model_update.UpdateCompleteState.Complete:
                    listView1.Items.Add("Regulators Update Complete...");
                    listView1.Items.Add("");
                    listView1.Items[listView1.Items.Count - 1].EnsureVisible();
                    break;
                case cmp_pyxis_model_update.UpdateCompleteState.Failed:
                    ListViewItem failedItem = new ListViewItem("Regulators Update Failed...");
                    failedItem.BackColor = Color.Pink;
                    listView1.Items.Add(failedItem);
                    listView1.Items.Add("");
                    listView1.Items[listView1.Items.Count - 1].EnsureVisible();
                    break;
            }
            RegulatorProcessingStatus = RegulatorUpdate.ProcessRegulatorStatus;
        }

        /// <summary>
        /// Same pattern as UpdateRegulatorsComplete, for capacitors. The copied status is what
        /// timer1_Tick reads for ProcessType.Capacitor.
        /// </summary>
        internal void UpdateCapacitorsComplete()
        {
            switch (CapacitorUpdate.ProcessCapacitorStatus)
            {
                case cmp_pyxis_model_update.UpdateCompleteState.Complete:
                    listView1.Items.Add("Capacitors Update Complete...");
                    listView1.Items.Add("");
                    listView1.Items[listView1.Items.Count - 1].EnsureVisible();
                    break;
                case cmp_pyxis_model_update.UpdateCompleteState.Failed:
                    ListViewItem failedItem = new ListViewItem("Capacitors Update Failed...");
                    failedItem.BackColor = Color.Pink;
                    listView1.Items.Add(failedItem);
                    listView1.Items.Add("");
                    listView1.Items[listView1.Items.Count - 1].EnsureVisible();
                    break;
            }
            CapacitorProcessingStatus = CapacitorUpdate.ProcessCapacitorStatus;
        }

        /// <summary>
        /// Same pattern as UpdateRegulatorsComplete, for consumers. The copied status is what
        /// timer1_Tick reads for ProcessType.Consumer.
        /// </summary>
        internal void UpdateConsumersComplete()
        {
            switch (ConsumerUpdate.ProcessConsumerStatus)
            {
                case cmp_pyxis_model_update.UpdateCompleteState.Complete:
                    listView1.Items.Add("Consumers Update Complete...");
                    listView1.Items.Add("");
                    listView1.Items[listView1.Items.Count - 1].EnsureVisible();
                    break;
                case cmp_pyxis_model_update.UpdateCompleteState.Failed:
                    ListViewItem failedItem = new ListViewItem("Consumers Update Failed...");
                    failedItem.BackColor = Color.Pink;
                    listView1.Items.Add(failedItem);
                    listView1.Items.Add("");
                    listView1.Items[listView1.Items.Count - 1].EnsureVisible();
                    break;
            }
            ConsumerProcessingStatus = ConsumerUpdate.ProcessConsumerStatus;
        }

        /// <summary>
        /// Runs after data translation. The translated dataset is stored in ds_Process_Elements1
        /// before the null check, so a null result also replaces any earlier dataset. A null
        /// dataset counts as a failed translation: nothing is started and the status label returns
        /// to Ready.
        /// </summary>
        internal void TranslateDatasetComplete()
        {
            ds_Process_Elements1 = TranslateData.ProcessedElementsDataset;
            try
            {
                if (ds_Process_Elements1 != null)
                {
                    listView1.Items.Add("Data Translation Successfull...");
                    listView1.Items.Add("");
                    listView1.Items[listView1.Items.Count - 1].EnsureVisible();
                    // Processing starts at the first grid row. timer1_Tick later increments this
                    // value to move through the remaining systems.
                    CurrentSystemNumber = 1;
                    MainEntryPoint();
                }
                else
                {
                    listView1.Items.Add("Data Translation Failed, Update Process Aborted");
                    listView1.Items[listView1.Items.Count - 1].EnsureVisible();
                    StatusLabel.Text = "Ready";
                    StatusLabel.ForeColor = Color.Black;
                }
            }
            catch (Exception ex)
            {
                // An exception raised by MainEntryPoint lands here. It is shown to the user and
                // leaves the form at Ready without starting any system.
                MessageBox.Show(ex.Message);
                StatusLabel.Text = "Ready";
                StatusLabel.ForeColor = Color.Black;
            }
        }

        /// <summary>
        /// Returns the stored status for a process kind. A value outside the enum gives null, which
        /// equals neither Unknown nor Failed, so timer1_Tick treats that process as finished
        /// without error.
        /// </summary>
        private cmp_pyxis_model_update.UpdateCompleteState? GetProcessingStatus(ProcessType process)
        {
            switch (process)
            {
                case ProcessType.Substation:
                    return SubstationProcessingStatus;
                case ProcessType.Recloser:
                    return RecloserProcessingStatus;
                case ProcessType.Fuse:
                    return FuseProcessingStatus;
                case ProcessType.Sectionalizer:
                    return SectionalizerProcessingStatus;
                case ProcessType.OverCurrentDevice:
                    return OverCurrentDeviceProcessingStatus;
                case ProcessType.Switch:
                    return SwitchProcessingStatus;
                case ProcessType.PrimaryLine1:
                    return PrimaryLine1ProcessingStatus;
                case ProcessType.PrimaryLine2:
                    return PrimaryLine2ProcessingStatus;
                case ProcessType.SecondaryLine1:
                    return SecondaryLine1ProcessingStatus;
                case ProcessType.SecondaryLine2:
                    return SecondaryLine2ProcessingStatus;
                case ProcessType.Leader:
                    return LeaderProcessingStatus;
                case ProcessType.Regulator:
                    return RegulatorProcessingStatus;
                case ProcessType.Capacitor:
                    return CapacitorProcessingStatus;
                case ProcessType.Transformer:
                    return TransformerProcessingStatus;
                case ProcessType.Consumer:
                    return ConsumerProcessingStatus;
                default:
                    return null;
            }
        }

        /// <summary>
        /// Polling step that closes each system's preparation. It returns early while any listed
        /// process is still Unknown, so it can fire many times before acting. Once all have
        /// reported, it stops the timer on both the failure and the success path, so each result is
        /// handled once. With an empty StatusList, both checks pass on the first tick and the
        /// success path runs.
        /// </summary>
        private void timer1_Tick(object sender, EventArgs e)
        {
            bool hasErrors = false;

            // Wait until every process has reported a result.
            foreach (ProcessType process in StatusList)
            {
                if (GetProcessingStatus(process) == cmp_pyxis_model_update.UpdateCompleteState.Unknown)
                {
                    return;
                }
            }

            // Every entry is checked rather than stopping at the first failure, but only the flag
            // is used: one Failed process is enough to halt.
            foreach (ProcessType process in StatusList)
            {
                if (GetProcessingStatus(process) == cmp_pyxis_model_update.UpdateCompleteState.Failed)
                {
                    hasErrors = true;
                }
            }

            // On failure CurrentSystemNumber is not advanced and MainEntryPoint is not called, so
            // the remaining systems in the grid are not processed.
            if (hasErrors)
            {
                ListViewItem haltedItem = new ListViewItem("Process Halted Due to Errors");
                haltedItem.BackColor = Color.Pink;
                listView1.Items.Add("");
                listView1.Items.Add(haltedItem);
                listView1.Items[listView1.Items.Count - 1].EnsureVisible();
                timer1.Stop();
                StatusLabel.Text = "Ready";
                StatusLabel.ForeColor = Color.Black;
                return;
            }

            ListViewItem completeItem = new ListViewItem("Preparation Process Complete for " + CurrentSQLinstance + " " + CurrentDatabaseName);
            completeItem.BackColor = Color.LightGreen;
            listView1.Items.Add("");
            listView1.Items.Add(completeItem);
            listView1.Items.Add("");
            listView1.Items[listView1.Items.Count - 1].EnsureVisible();
            timer1.Stop();

            // Records a No answer so that, further down, the user is asked before moving to the
            // next system. After a successful transfer, the next system starts without asking.
            bool serverUpdateDeclined = false;
            string question = "The Model Data has been Prepared for " + CurrentSQLinstance + " " + CurrentDatabaseName + ", Would You like to Update the Server?";
            if (MessageBox.Show(question, "Update The Server?", MessageBoxButtons.YesNo) == DialogResult.Yes)
            {
                Cursor = Cursors.WaitCursor;
                try
                {
                    // The connection string targets the system just prepared. Mycaller hands this
                    // form to the update object so that it can report back to it.
                    cmp_pyxis_model_update modelUpdate = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
                    modelUpdate.Mycaller = this;
                    UpdateServer updateServer = new UpdateServer(modelUpdate.TransferInNewModel);
                    ListViewItem updatingItem = new ListViewItem("Updating Server....");
                    updatingItem.BackColor = Color.White;
                    listView1.Items.Add(updatingItem);
                    listView1.Items.Add("");
                    listView1.Items[listView1.Items.Count - 1].EnsureVisible();
                    // The transfer (and UpdateServerComplete after it) runs here and is waited for,
                    // so the next system starts only when this one is on the server. Errors raised
                    // during the transfer are shown by TransferInNewModel itself.
                    updateServer.Invoke(CurrentSubstationList);
                }
                catch (Exception ex)
                {
                    // An exception from creating the update object or from the invoke ends the
                    // whole run here, before CurrentSystemNumber is advanced.
                    MessageBox.Show(ex.Message);
                    ListViewItem failedItem = new ListViewItem("Server Update Failed, Process Halted!");
                    failedItem.BackColor = Color.Red;
                    listView1.Items.Add(failedItem);
                    listView1.Items.Add("");
                    listView1.Items[listView1.Items.Count - 1].EnsureVisible();
                    Cursor = Cursors.Default;
                    StatusLabel.Text = "Ready";
                    StatusLabel.ForeColor = Color.Black;
                    return;
                }
                Cursor = Cursors.Default;
            }
            else
            {
                serverUpdateDeclined = true;
            }

            // Worked example: with three grid rows, finishing system 3 makes this 4, which exceeds
            // the row count, so the run ends at Ready. After systems 1 and 2, the next system is
            // started.
            CurrentSystemNumber = CurrentSystemNumber + 1;
            if (CurrentSystemNumber > tbl_systemsDataGridView.Rows.Count)
            {
                StatusLabel.Text = "Ready";
                StatusLabel.ForeColor = Color.Black;
            }
            else if (serverUpdateDeclined)
            {
                if (MessageBox.Show("Do You want to Continue With Updating the Next PYXIS System in the List?", "Continue?", MessageBoxButtons.YesNo) == DialogResult.Yes)
                {
                    ResetStatuss();
                    MainEntryPoint();
                }
            }
            else
            {
                ResetStatuss();
                MainEntryPoint();
            }
        }

        /// <summary>
        /// Runs after the model transfer. Two SqlCommand objects on SqlCon1 run in order, first
        /// CalculateElementGeometry and then CalculateGeometryForXYData, and the connection is
        /// opened only for them. If the grid row for the current system asks for it, the prediction
        /// engine at that row's URL is then restarted.
        /// </summary>
        internal void UpdateServerComplete()
        {
            try
            {
                SqlCon1.Open();
                SqlComCalculateElementGeometry.ExecuteNonQuery();
                SqlComCalculateGeometryForXYData.ExecuteNonQuery();
                SqlCon1.Close();

                ListViewItem finishedItem = new ListViewItem("Server Update Finished");
                finishedItem.BackColor = Color.LightBlue;
                listView1.Items.Add(finishedItem);
                listView1.Items.Add("");
                listView1.Items[listView1.Items.Count - 1].EnsureVisible();

                // The restart flag comes from column 3 and the service URL from column 4 of the
                // current system's grid row.
                DataGridViewRow systemRow = tbl_systemsDataGridView.Rows[CurrentSystemNumber - 1];
                // Convert.ToBoolean of a null cell value gives false, so an empty cell skips the
                // restart.
                if (Convert.ToBoolean(systemRow.Cells[3].Value))
                {
                    ListViewItem restartingItem = new ListViewItem("Restarting Prediction Engine...");
                    listView1.Items.Add(restartingItem);
                    listView1.Items.Add("");
                    listView1.Items[listView1.Items.Count - 1].EnsureVisible();
                    // Refresh repaints the list immediately, so the restart message is visible
                    // while StartRestart runs on this thread.
                    listView1.Refresh();

                    SYBELIA.PredictionController.PredictionController predictionController = new SYBELIA.PredictionController.PredictionController();
                    predictionController.Url = Convert.ToString(systemRow.Cells[4].Value);
                    predictionController.StartRestart();

                    ListViewItem restartedItem = new ListViewItem("Prediction Engine Restart Complete, Process Finished.");
                    restartedItem.BackColor = Color.LightBlue;
                    listView1.Items.Add(restartedItem);
                    listView1.Items.Add("");
                    listView1.Items[listView1.Items.Count - 1].EnsureVisible();
                    listView1.Refresh();
                }
                StatusLabel.Text = "Ready";
                StatusLabel.ForeColor = Color.Black;
            }
            catch (Exception ex)
            {
                // Closed so that the next system's update can open it again.
                SqlCon1.Close();
                MessageBox.Show(ex.Message);
            }
        }

        /// <summary>
        /// For each row of DataGridSTD, walks every row again and shows each ElementID matching
        /// ^F+, that is, each one starting with F. With three rows of which one starts with F, that
        /// ID is shown three times before Done.
        /// </summary>
        private void toolStripButton3_Click(object sender, EventArgs e)
        {
            foreach (DataGridViewRow row in DataGridSTD.Rows)
            {
                string elementId = row.Cells[0].Value.ToString();
                string elementType = row.Cells[3].Value.ToString();
                foreach (DataGridViewRow innerRow in DataGridSTD.Rows)
                {
                    if (Regex.IsMatch(innerRow.Cells["ElementID"].Value.ToString(), "^F+"))
                    {
                        MessageBox.Show(innerRow.Cells["ElementID"].Value.ToString());
                    }
                }
            }
            MessageBox.Show("Done");
        }
    }
}

#pragma warning restore 1591
