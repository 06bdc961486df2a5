/*
 * Runs the update of the element data into the model database, driven from the conversion form.
 * PrepareToUpdate runs a phase translation and then starts the data translation asynchronously.
 * MainEntryPoint walks the systems grid from CurrentSystemNumber to the first row flagged for
 * update and, if that row names an SQL instance and a database, calls RunUpdateProcess. That
 * method resets the per-type status fields and works out which element types are present in
 * tbl_element_data. It then clears temp tables for the substations found, reads the sectionalizer
 * device list, and starts one asynchronous worker per present type. The Update...Complete methods
 * log each worker's outcome in listView1 and copy its final state into the matching
 * ...ProcessingStatus field.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using System.Data.SqlClient;

namespace SYBELIA
{
	public partial class frm_GIS_EA_Conversion : System.Windows.Forms.Form
	{


		/// <summary>
		/// Runs DoPhaseTranslation synchronously on the calling thread, then starts the translation
		/// of DataViewStd's rows on a separate worker without waiting for it to finish.
		/// </summary>
		private void PrepareToUpdate()
		{
			listView1.Items.Add("Attempting Data Translation...");
			listView1.Items.Add("");
			// Scrolls the log so the blank spacer just added is visible; the same three-line
			// pattern (message, blank line, EnsureVisible) is used for every log entry in this
			// file.
			listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
			DoPhaseTranslation();
			listView1.Items.Add("Phase Translation Finished...");
			listView1.Items.Add("");

			// The new translator is stored in the TranslateData field and gets this form as
			// Mycaller, so the worker can report back to the form.
			TranslateData = new cmp_pyxis_model_update();
			TranslateData.Mycaller = this;
			TranslateDataset sample = TranslateData.TranslateDataToProcessElementsDatatset;
			try {
				// DataTable ToTable builds a new table from the view's current rows, so the worker
				// receives a separate table rather than the view itself. BeginInvoke returns at
				// once, so this catch only sees failures in starting the call, not errors raised
				// inside the translation.
				sample.BeginInvoke(DataViewStd.ToTable(), null, null);
			} catch (Exception exc) {
				MessageBox.Show(exc.Message);
			}

		}

		/// <summary>
		/// Rebuilds StatusList from scratch with one ProcessType for each ElementID prefix that
		/// matches at least one row in tbl_element_data. For example, rows with IDs starting "Sub"
		/// and "Xfmr" give a list holding Substation and Transformer. The list is added to in the
		/// fixed order of the checks below, and an empty table leaves it empty.
		/// </summary>
		private void SetProcessesToRunList()
		{
			StatusList.Clear();
			var elementView = new DataView(ds_Process_Elements1.tbl_element_data);
			// The view's RowFilter is reassigned for each prefix, and Count then reflects only the
			// rows matching that filter. The LIKE match follows the table's CaseSensitive setting.
			elementView.RowFilter = "ElementID LIKE 'Sub*'";
			if (elementView.Count > 0) {
				StatusList.Add(ProcessType.Substation);
			}
			elementView.RowFilter = "ElementID LIKE 'Rcl*'";
			if (elementView.Count > 0) {
				StatusList.Add(ProcessType.Recloser);
			}
			elementView.RowFilter = "ElementID LIKE 'PC1*'";
			if (elementView.Count > 0) {
				StatusList.Add(ProcessType.PrimaryLine1);
			}
			elementView.RowFilter = "ElementID LIKE 'PC2*'";
			if (elementView.Count > 0) {
				StatusList.Add(ProcessType.PrimaryLine2);
			}
			elementView.RowFilter = "ElementID LIKE 'SC1*'";
			if (elementView.Count > 0) {
				StatusList.Add(ProcessType.SecondaryLine1);
			}
			elementView.RowFilter = "ElementID LIKE 'SC2*'";
			if (elementView.Count > 0) {
				StatusList.Add(ProcessType.SecondaryLine2);
			}
			elementView.RowFilter = "ElementID LIKE 'Ldr*'";
			if (elementView.Count > 0) {
				StatusList.Add(ProcessType.Leader);
			}
			// The single-letter prefix matches any ElementID starting with F.
			elementView.RowFilter = "ElementID LIKE 'F*'";
			if (elementView.Count > 0) {
				StatusList.Add(ProcessType.Fuse);
			}
			elementView.RowFilter = "ElementID LIKE 'SEC*'";
			if (elementView.Count > 0) {
				StatusList.Add(ProcessType.Sectionalizer);
			}
			elementView.RowFilter = "ElementID LIKE 'OCD*'";
			if (elementView.Count > 0) {
				StatusList.Add(ProcessType.OverCurrentDevice);
			}
			elementView.RowFilter = "ElementID LIKE 'Reg*'";
			if (elementView.Count > 0) {
				StatusList.Add(ProcessType.Regulator);
			}
			elementView.RowFilter = "ElementID LIKE 'Cap*'";
			if (elementView.Count > 0) {
				StatusList.Add(ProcessType.Capacitor);
			}
			elementView.RowFilter = "ElementID LIKE 'Xfmr*'";
			if (elementView.Count > 0) {
				StatusList.Add(ProcessType.Transformer);
			}
			elementView.RowFilter = "ElementID LIKE 'Sw*'";
			if (elementView.Count > 0) {
				StatusList.Add(ProcessType.Switch);
			}
			elementView.RowFilter = "ElementID LIKE 'Con*'";
			if (elementView.Count > 0) {
				StatusList.Add(ProcessType.Consumer);
			}
		}

		/// <summary>
		/// CurrentSystemNumber is 1-based, so row index is CurrentSystemNumber - 1. Cells[0] holds
		/// the SQL instance, Cells[1] the database name, and Cells[2] the flag that selects the row
		/// for update.
		/// </summary>
		private void MainEntryPoint()
		{
			DataGridViewRow CurrentDataRow = tbl_systemsDataGridView.Rows[CurrentSystemNumber - 1];

			if (Convert.ToBoolean(CurrentDataRow.Cells[2].Value)) {
				// Both names must be non-empty; otherwise nothing runs for this row, a pink
				// message is logged and the status label goes back to Ready.
				if (CurrentDataRow.Cells[0].Value.ToString() != "" && CurrentDataRow.Cells[1].Value.ToString() != "") {
					listView1.Items.Add("Starting Update on Sql Instance " + CurrentDataRow.Cells[0].Value.ToString() + " Database Name " + CurrentDataRow.Cells[1].Value.ToString());
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					// These two fields are read later by RunUpdateProcess and GetSectionalizerList
					// to build their connection strings, so they must be set before the call
					// below.
					CurrentSQLinstance = CurrentDataRow.Cells[0].Value.ToString();
					CurrentDatabaseName = CurrentDataRow.Cells[1].Value.ToString();

					RunUpdateProcess();
				} else {
					var messageItem = new ListViewItem("Sql Instance and Database Name must be Specified, Cannot Update This System");
					messageItem.BackColor = Color.Pink;
					listView1.Items.Add(messageItem);
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					StatusLabel.Text = "Ready";
					StatusLabel.ForeColor = Color.Black;
				}
			} else if (++CurrentSystemNumber <= tbl_systemsDataGridView.Rows.Count) {
				// An unflagged row advances CurrentSystemNumber and recurses to the next row. The
				// recursion stops at the first flagged row, or once the number passes the row
				// count. For example, with 3 rows and only row 3 flagged, starting at 1 recurses
				// twice and runs row 3.
				MainEntryPoint();
			} else {
				// Reached when no row from CurrentSystemNumber onward is flagged.
				StatusLabel.Text = "Ready";
				StatusLabel.ForeColor = Color.Black;
			}
		}

		/// <summary>
		/// Sets every per-type status field to Unknown before a new run, so results from a previous
		/// system do not carry over.
		/// </summary>
		private void ResetStatuss()
		{
			SubstationProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
			RecloserProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
			FuseProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
			SectionalizerProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
			OverCurrentDeviceProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
			SwitchProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
			TransformerProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
			PrimaryLine1ProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
			PrimaryLine2ProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
			SecondaryLine1ProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
			SecondaryLine2ProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
			LeaderProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
			RegulatorProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
			CapacitorProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
			ConsumerProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
		}

		/// <summary>
		/// Builds a SQL filter from CurrentSubstationList, doubling single quotes in each ID. For
		/// example, IDs A1 and O'B give " Where SubstationID In('A1','O''B')". An empty list
		/// returns an empty string, so the caller applies no filter.
		/// </summary>
		private string GetSubstationWhereString()
		{
			string s = "";

			foreach (string ID in CurrentSubstationList) {
				string SafeID = ID.Replace("'", "''");
				// The first ID starts the list without a leading comma; each later ID is appended
				// after one.
				if (s == "") {
					s = "'" + SafeID + "'";
				} else {
					s = s + ",'" + SafeID + "'";
				}
			}
			if (s != "") {
				s = " Where SubstationID In(" + s + ")";
			}
			return s;
		}

		/// <summary>
		/// Fills CurrentSubstationList with the distinct non-null SubstationID values of
		/// tbl_element_data, kept in first-seen row order.
		/// </summary>
		private void FillCurrentSubstationList()
		{
			CurrentSubstationList.Clear();
			foreach (DataRow Data_Row in ds_Process_Elements1.tbl_element_data.Rows) {
				if (!Information.IsDBNull(Data_Row["SubstationID"])) {
					// List.Contains keeps duplicates out, which costs a linear scan per row.
					if (!CurrentSubstationList.Contains(Data_Row["SubstationID"].ToString())) {
						CurrentSubstationList.Add(Data_Row["SubstationID"].ToString());
					}
				}
			}
		}

		/// <summary>
		/// Reads the first column of SqlComGetSectDevices into a list of distinct, non-null strings
		/// in reader order. SqlCon1 is reconfigured from CurrentSQLinstance and CurrentDatabaseName
		/// on each call.
		/// </summary>
		private List<string> GetSectionalizerList()
		{
			List<string> s = new List<string>();
			SqlDataReader Reader = null;
			try {
				SqlCon1.ConnectionString = mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName);
				SqlCon1.Open();
				Reader = SqlComGetSectDevices.ExecuteReader();
				while (Reader.Read()) {
					if (!Information.IsDBNull(Reader[0])) {
						if (!s.Contains(Reader[0].ToString())) {
							s.Add(Reader[0].ToString());
						}
					}
				}
			} catch (Exception ex) {
				// On any error the message is shown and whatever was read before the failure is
				// still returned, which may be an empty list.
				MessageBox.Show(ex.Message);
			} finally {
				// The reader is closed before the connection, and both happen whether or not the
				// read succeeded.
				if (Reader != null) {
					Reader.Close();
				}
				SqlCon1.Close();
			}

			return s;
		}

		/// <summary>
		/// The order inside the try matters. Statuses are reset and StatusList is rebuilt before
		/// workers start; the substation list must be filled before GetSubstationWhereString is
		/// called; and the sectionalizer list is read before any worker that receives it is
		/// started.
		/// </summary>
		private void RunUpdateProcess()
		{
			try {
				ResetStatuss();
				SetProcessesToRunList();
				// The timer is started before any worker is launched.
				timer1.Start();
				listView1.Items.Add("Running Main Process...");
				listView1.Items.Add("");
				listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();

				// This instance is used only to clear the temp tables, synchronously, before the
				// per-type workers begin.
				cmp_pyxis_model_update ModelUpdate = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));

				FillCurrentSubstationList();

				// An empty substation list passes an empty filter string.
				ModelUpdate.ClearOutTempTables(GetSubstationWhereString());

				// The same list object is passed to every worker started below, and they all share
				// ds_Process_Elements1 as well.
				List<string> SectionalizerList = GetSectionalizerList();

				// Each block follows the same pattern: create a dedicated cmp_pyxis_model_update
				// with its own connection string, set Mycaller to this form, mark the type's
				// status Unknown, and start its Process...Elements method asynchronously. Each
				// block runs only if SetProcessesToRunList found that type.
				if (StatusList.Contains(ProcessType.Substation)) {
					SubstationUpdate = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
					SubstationUpdate.Mycaller = this;
					UpdateElements sample = SubstationUpdate.ProcessSubstationElements;
					SubstationProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
					// BeginInvoke runs the delegate on a thread pool thread and returns
					// immediately. No callback or state is passed, and the result is never
					// collected here, so completion is reported only through the Update...Complete
					// methods.
					sample.BeginInvoke(ds_Process_Elements1, SectionalizerList, null, null);
				}

				if (StatusList.Contains(ProcessType.Recloser)) {
					RecloserUpdate = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
					RecloserUpdate.Mycaller = this;
					UpdateElements sample = RecloserUpdate.ProcessRecloserElements;
					RecloserProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
					sample.BeginInvoke(ds_Process_Elements1, SectionalizerList, null, null);
				}

				if (StatusList.Contains(ProcessType.Fuse)) {
					FuseUpdate = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
					FuseUpdate.Mycaller = this;
					UpdateElements sample = FuseUpdate.ProcessFuseElements;
					FuseProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
					sample.BeginInvoke(ds_Process_Elements1, SectionalizerList, null, null);
				}

				if (StatusList.Contains(ProcessType.Sectionalizer)) {
					SectionalizerUpdate = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
					SectionalizerUpdate.Mycaller = this;
					UpdateElements sample = SectionalizerUpdate.ProcessSectionalizerElements;
					SectionalizerProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
					sample.BeginInvoke(ds_Process_Elements1, SectionalizerList, null, null);
				}

				if (StatusList.Contains(ProcessType.OverCurrentDevice)) {
					OverCurrentDeviceUpdate = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
					OverCurrentDeviceUpdate.Mycaller = this;
					UpdateElements sample = OverCurrentDeviceUpdate.ProcessOverCurrentDeviceElements;
					OverCurrentDeviceProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
					sample.BeginInvoke(ds_Process_Elements1, SectionalizerList, null, null);
				}

				if (StatusList.Contains(ProcessType.Switch)) {
					SwitchUpdate = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
					SwitchUpdate.Mycaller = this;
					UpdateElements sample = SwitchUpdate.ProcessSwitchElements;
					SwitchProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
					sample.BeginInvoke(ds_Process_Elements1, SectionalizerList, null, null);
				}

				if (StatusList.Contains(ProcessType.Transformer)) {
					TransformerUpdate = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
					TransformerUpdate.Mycaller = this;
					UpdateElements sample = TransformerUpdate.ProcessTransformerElements;
					TransformerProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
					sample.BeginInvoke(ds_Process_Elements1, SectionalizerList, null, null);
				}

				// The primary line blocks each create their own update object, so the two types
				// run as separate workers.
				if (StatusList.Contains(ProcessType.PrimaryLine1)) {
					PrimaryLine1Update = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
					PrimaryLine1Update.Mycaller = this;
					UpdateElements sample = PrimaryLine1Update.ProcessPrimaryLine1Elements;
					PrimaryLine2ProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
					sample.BeginInvoke(ds_Process_Elements1, SectionalizerList, null, null);
				}

				if (StatusList.Contains(ProcessType.PrimaryLine2)) {
					PrimaryLine2Update = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
					PrimaryLine2Update.Mycaller = this;
					UpdateElements sample = PrimaryLine2Update.ProcessPrimaryLine2Elements;
					PrimaryLine2ProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
					sample.BeginInvoke(ds_Process_Elements1, SectionalizerList, null, null);
				}

				if (StatusList.Contains(ProcessType.SecondaryLine1)) {
					SecondaryLine1Update = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
					SecondaryLine1Update.Mycaller = this;
					UpdateElements sample = SecondaryLine1Update.ProcessSecondaryLine1Elements;
					SecondaryLine1ProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
					sample.BeginInvoke(ds_Process_Elements1, SectionalizerList, null, null);
				}

				if (StatusList.Contains(ProcessType.SecondaryLine2)) {
					SecondaryLine2Update = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
					SecondaryLine2Update.Mycaller = this;
					UpdateElements sample = SecondaryLine2Update.ProcessSecondaryLine2Elements;
					SecondaryLine2ProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
					sample.BeginInvoke(ds_Process_Elements1, SectionalizerList, null, null);
				}

				if (StatusList.Contains(ProcessType.Leader)) {
					LeaderUpdate = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
					LeaderUpdate.Mycaller = this;
					UpdateElements sample = LeaderUpdate.ProcessLeaderElements;
					LeaderProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
					sample.BeginInvoke(ds_Process_Elements1, SectionalizerList, null, null);
				}

				if (StatusList.Contains(ProcessType.Regulator)) {
					RegulatorUpdate = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
					RegulatorUpdate.Mycaller = this;
					UpdateElements sample = RegulatorUpdate.ProcessRegulatorElements;
					RegulatorProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
					sample.BeginInvoke(ds_Process_Elements1, SectionalizerList, null, null);
				}

				if (StatusList.Contains(ProcessType.Capacitor)) {
					CapacitorUpdate = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
					CapacitorUpdate.Mycaller = this;
					UpdateElements sample = CapacitorUpdate.ProcessCapacitorElements;
					CapacitorProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
					sample.BeginInvoke(ds_Process_Elements1, SectionalizerList, null, null);
				}

				if (StatusList.Contains(ProcessType.Consumer)) {
					ConsumerUpdate = new cmp_pyxis_model_update(mdl_GIS_EA_Globals.GetConnectionString(CurrentSQLinstance, CurrentDatabaseName));
					ConsumerUpdate.Mycaller = this;
					UpdateElements sample = ConsumerUpdate.ProcessConsumerElements;
					ConsumerProcessingStatus = cmp_pyxis_model_update.UpdateCompleteState.Unknown;
					sample.BeginInvoke(ds_Process_Elements1, SectionalizerList, null, null);
				}
			} catch (Exception ex) {
				MessageBox.Show(ex.Message);
			}

		}




		/// <summary>
		/// Reads the substation worker's ProcessSubstationStatus and logs a plain message for
		/// Complete or a pink one for Failed; any other state logs nothing. The state is always
		/// copied into SubstationProcessingStatus afterwards, even when nothing was logged.
		/// </summary>
		internal void UpdateSubsComplete()
		{
			switch (SubstationUpdate.ProcessSubstationStatus) {
				case cmp_pyxis_model_update.UpdateCompleteState.Complete:
					listView1.Items.Add("Substation Update Complete...");
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
				case cmp_pyxis_model_update.UpdateCompleteState.Failed:
					ListViewItem MyItem = new ListViewItem("Sustation Update Failed...");
					MyItem.BackColor = Color.Pink;
					listView1.Items.Add(MyItem);
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
			}
			SubstationProcessingStatus = SubstationUpdate.ProcessSubstationStatus;
		}

		/// <summary>
		/// Same pattern as the substation handler, using RecloserUpdate.ProcessReclosersStatus and
		/// RecloserProcessingStatus.
		/// </summary>
		internal void UpdateReclosersComplete()
		{
			switch (RecloserUpdate.ProcessReclosersStatus) {
				case cmp_pyxis_model_update.UpdateCompleteState.Complete:
					listView1.Items.Add("Recloser Update Complete...");
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
				case cmp_pyxis_model_update.UpdateCompleteState.Failed:
					ListViewItem MyItem = new ListViewItem("Recloser Update Failed...");
					MyItem.BackColor = Color.Pink;
					listView1.Items.Add(MyItem);
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
			}
			RecloserProcessingStatus = RecloserUpdate.ProcessReclosersStatus;
		}

		/// <summary>
		/// Same pattern for fuses; it relies on FuseUpdate having been created by RunUpdateProcess.
		/// </summary>
		internal void UpdateFusesComplete()
		{
			switch (FuseUpdate.ProcessFuseStatus) {
				case cmp_pyxis_model_update.UpdateCompleteState.Complete:
					listView1.Items.Add("Fuse Update Complete...");
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
				case cmp_pyxis_model_update.UpdateCompleteState.Failed:
					ListViewItem MyItem = new ListViewItem("Fuse Update Failed...");
					MyItem.BackColor = Color.Pink;
					listView1.Items.Add(MyItem);
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
			}
			FuseProcessingStatus = FuseUpdate.ProcessFuseStatus;
		}

		/// <summary>
		/// Same pattern for sectionalizers, reading SectionalizerUpdate.ProcessSectionalizerStatus.
		/// </summary>
		internal void UpdateSectionalizersComplete()
		{
			switch (SectionalizerUpdate.ProcessSectionalizerStatus) {
				case cmp_pyxis_model_update.UpdateCompleteState.Complete:
					listView1.Items.Add("Sectionalizer Update Complete...");
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
				case cmp_pyxis_model_update.UpdateCompleteState.Failed:
					ListViewItem MyItem = new ListViewItem("Sectionalizer Update Failed...");
					MyItem.BackColor = Color.Pink;
					listView1.Items.Add(MyItem);
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
			}
			SectionalizerProcessingStatus = SectionalizerUpdate.ProcessSectionalizerStatus;
		}

		/// <summary>
		/// Same pattern for over-current devices, writing OverCurrentDeviceProcessingStatus.
		/// </summary>
		internal void UpdateOverCurrentDevicesComplete()
		{
			switch (OverCurrentDeviceUpdate.ProcessOverCurrentDeviceStatus) {
				case cmp_pyxis_model_update.UpdateCompleteState.Complete:
					listView1.Items.Add("OverCurrent Device Update Complete...");
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
				case cmp_pyxis_model_update.UpdateCompleteState.Failed:
					ListViewItem MyItem = new ListViewItem("OverCurrent Device Update Failed...");
					MyItem.BackColor = Color.Pink;
					listView1.Items.Add(MyItem);
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
			}
			OverCurrentDeviceProcessingStatus = OverCurrentDeviceUpdate.ProcessOverCurrentDeviceStatus;
		}

		/// <summary>
		/// Same pattern for switches; only Complete and Failed add log lines.
		/// </summary>
		internal void UpdateSwitchesComplete()
		{
			switch (SwitchUpdate.ProcessSwitchStatus) {
				case cmp_pyxis_model_update.UpdateCompleteState.Complete:
					listView1.Items.Add("Switches Update Complete...");
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
				case cmp_pyxis_model_update.UpdateCompleteState.Failed:
					ListViewItem MyItem = new ListViewItem("Switches Update Failed...");
					MyItem.BackColor = Color.Pink;
					listView1.Items.Add(MyItem);
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
			}
			SwitchProcessingStatus = SwitchUpdate.ProcessSwitchStatus;
		}

		/// <summary>
		/// Same pattern for transformers, reading TransformerUpdate.ProcessTransformerStatus.
		/// </summary>
		internal void UpdateTransformersComplete()
		{
			switch (TransformerUpdate.ProcessTransformerStatus) {
				case cmp_pyxis_model_update.UpdateCompleteState.Complete:
					listView1.Items.Add("Transformers Update Complete...");
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
				case cmp_pyxis_model_update.UpdateCompleteState.Failed:
					ListViewItem MyItem = new ListViewItem("Transformers Update Failed...");
					MyItem.BackColor = Color.Pink;
					listView1.Items.Add(MyItem);
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
			}
			TransformerProcessingStatus = TransformerUpdate.ProcessTransformerStatus;
		}

		/// <summary>
		/// Same pattern for the first primary line type; its final assignment is the only place in
		/// this file that sets PrimaryLine1ProcessingStatus after the reset.
		/// </summary>
		internal void UpdatePrimaryLine1Complete()
		{
			switch (PrimaryLine1Update.ProcessPrimaryLine1Status) {
				case cmp_pyxis_model_update.UpdateCompleteState.Complete:
					listView1.Items.Add("PrimaryLine1 Update Complete...");
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
				case cmp_pyxis_model_update.UpdateCompleteState.Failed:
					ListViewItem MyItem = new ListViewItem("PrimaryLine1 Update Failed...");
					MyItem.BackColor = Color.Pink;
					listView1.Items.Add(MyItem);
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
			}
			PrimaryLine1ProcessingStatus = PrimaryLine1Update.ProcessPrimaryLine1Status;
		}

		/// <summary>
		/// Same pattern for the second primary line type, reading PrimaryLine2Update.
		/// </summary>
		internal void UpdatePrimaryLine2Complete()
		{
			switch (PrimaryLine2Update.ProcessPrimaryLine2Status) {
				case cmp_pyxis_model_update.UpdateCompleteState.Complete:
					listView1.Items.Add("PrimaryLine2 Update Complete...");
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
				case cmp_pyxis_model_update.UpdateCompleteState.Failed:
					ListViewItem MyItem = new ListViewItem("PrimaryLine2 Update Failed...");
					MyItem.BackColor = Color.Pink;
					listView1.Items.Add(MyItem);
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
			}
			PrimaryLine2ProcessingStatus = PrimaryLine2Update.ProcessPrimaryLine2Status;
		}

		/// <summary>
		/// Same pattern for the first secondary line type.
		/// </summary>
		internal void UpdateSecondaryLine1Complete()
		{
			switch (SecondaryLine1Update.ProcessSecondaryLine1Status) {
				case cmp_pyxis_model_update.UpdateCompleteState.Complete:
					listView1.Items.Add("SecondaryLine1 Update Complete...");
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
				case cmp_pyxis_model_update.UpdateCompleteState.Failed:
					ListViewItem MyItem = new ListViewItem("SecondaryLine1 Update Failed...");
					MyItem.BackColor = Color.Pink;
					listView1.Items.Add(MyItem);
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
			}
			SecondaryLine1ProcessingStatus = SecondaryLine1Update.ProcessSecondaryLine1Status;
		}

		/// <summary>
		/// Same pattern for the second secondary line type.
		/// </summary>
		internal void UpdateSecondaryLine2Complete()
		{
			switch (SecondaryLine2Update.ProcessSecondaryLine2Status) {
				case cmp_pyxis_model_update.UpdateCompleteState.Complete:
					listView1.Items.Add("SecondaryLine2 Update Complete...");
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
				case cmp_pyxis_model_update.UpdateCompleteState.Failed:
					ListViewItem MyItem = new ListViewItem("SecondaryLine2 Update Failed...");
					MyItem.BackColor = Color.Pink;
					listView1.Items.Add(MyItem);
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
			}
			SecondaryLine2ProcessingStatus = SecondaryLine2Update.ProcessSecondaryLine2Status;
		}

		/// <summary>
		/// Same pattern for leaders, writing LeaderProcessingStatus.
		/// </summary>
		internal void UpdateLeadersComplete()
		{
			switch (LeaderUpdate.ProcessLeaderStatus) {
				case cmp_pyxis_model_update.UpdateCompleteState.Complete:
					listView1.Items.Add("Leaders Update Complete...");
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
				case cmp_pyxis_model_update.UpdateCompleteState.Failed:
					ListViewItem MyItem = new ListViewItem("Leaders Update Failed...");
					MyItem.BackColor = Color.Pink;
					listView1.Items.Add(MyItem);
					listView1.Items.Add("");
					listView1.Items[(listView1.Items.Count - 1)].EnsureVisible();
					break;
			}
			LeaderProcessingStatus = LeaderUpdate.ProcessLeaderStatus;
		}
	}
}
