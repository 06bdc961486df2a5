/*
 * Drives a multi-step wizard and manages the setup (.sup) file that holds its per-map parameters.
 * The Next and Back handlers switch on the current step index to load or save each page's data,
 * and sometimes jump the index directly. Setup parameters live in DataSetSetup1.DataTableSetup,
 * shown per equipment category through DataViews filtered on the prefix of the Constant column.
 * The chosen .sup path is kept in SetupFilePath.xml and a working copy of the table in Setup.xml
 * in the setup files directory. PrepareCancelSetup snapshots both files so that CancelSetup can
 * restore them.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
namespace SYBELIA
{

	public partial class frm_GIS_EA_Conversion : System.Windows.Forms.Form
	{
		public frm_GIS_EA_Conversion()
		{
			InitializeComponent();
		}
		#region INITIALIZE FORM 
		private int[] mEquipEmptyFields = new int[13];
		private int[] mEquipEmptyDeviceFields = new int[9];
		private int CurrentSystemNumber = 1;
		private string CurrentSubstationID = "";
		internal List<string> CurrentSubstationList = new List<string>();
		private List<ProcessType> StatusList = new List<ProcessType>();
		private void frm_GIS_EA_Conversion_Load(object sender, EventArgs e)
		{
			SetLastChecked();
		}
		#endregion
		#region FORM CLOSING
		private void frm_GIS_EA_Conversion_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
		{
			SaveLastChecked();
			// The phase translation dataset is written on every close, including closes from
			// Cancel and Finish.
			dsPhaseTranslation1.WriteXml(mdl_GIS_EA_Globals.PHASE_TRANSLATION_XML);
		}
		#endregion
		#region NEXT BUTTON CLICK
		private void WizardControl1_NextButtonClick(WizardBase.WizardControl sender, WizardBase.WizardNextButtonClickEventArgs args)
		{
			// The index is still the page being left, so each case saves that page and prepares
			// the next one.
			switch (WizardControl1.CurrentStepIndex)
			{
				//--------Load 2nd Page Map Setup Information---------
				case 0:
					this.Cursor = Cursors.WaitCursor;
					LoadMapSetup();
					this.Cursor = Cursors.Arrow;
					break;
				case 1:
					//+++++++Save 1st Page Setup File+++++++++
					this.Cursor = Cursors.WaitCursor;
					// Saving must come before the next page loads, because the following loaders
					// run after the setup table has been written to disk.
					LeaveMapSetup();
					//------Load 3rd Page Select Equipment to Include------
					LoadModelEquipSetup();
					//Modeling Equipment
					LoadWriteSTDFile();
					// Sets the index explicitly so the wizard lands on step 2 after both loaders
					// run.
					WizardControl1.CurrentStepIndex = 2;
					this.Cursor = Cursors.Arrow;
					break;
				case 2:
					//---------3rd page Model Equip - write base table--------------
					this.Cursor = Cursors.WaitCursor;
					LoadWriteSTDFile();
					this.Cursor = Cursors.Arrow;
					break;
				case 3:
					//------5th page Unique Circuits and Eqiupment Verify----
					this.Cursor = Cursors.WaitCursor;
					LoadReconcileEquipmentNames();
					LoadPreviewAndExport();
					LoadSystemsXML();
					WizardControl1.CurrentStepIndex = 4;
					this.Cursor = Cursors.Arrow;
					break;
				// moving to the preview tab
				case 4:
					this.Cursor = Cursors.WaitCursor;
					LoadPreviewAndExport();
					this.Cursor = Cursors.Arrow;
					break;
			}
			// Brings the form back in front of the dialogs and message boxes the loaders may have
			// shown.
			this.BringToFront();
			this.Focus();
		}
		#endregion
		#region BACK BUTTON CLICK
		//+++++++++BACK BUTTON PUSH+++++++++++
		private void WizardControl1_BackButtonClick(WizardBase.WizardControl sender, WizardBase.WizardClickEventArgs args)
		{
			// Next is re-enabled whenever the user goes back, whatever page they return to.
			WizardControl1.NextButtonEnabled = true;
			// Subtracting one makes each case name the page being returned to, not the page being
			// left.
			switch (WizardControl1.CurrentStepIndex - 1)
			{
				case 0:
					this.Cursor = Cursors.WaitCursor;
					// Returning to the first page saves the setup and takes a fresh cancel
					// snapshot, so a later Cancel restores to this point.
					LeaveMapSetup();
					this.Cursor = Cursors.Arrow;
					break;
				case 1:
					break;
				case 2:
					WizardControl1.CurrentStepIndex = 2;
					break;
				case 3:
					mCompileStdFlag = false;
					// The filter keeps only rows whose A4 column is null, because Isnull maps a
					// null to 'Null Column', which then matches.
					DataViewStd.RowFilter = "Isnull(A4,'Null Column') = 'Null Column'";
					break;
				case 4:
					mReconcileEquipFlag = true;
					WizardControl1.CurrentStepIndex = 4;
					break;
			}
			this.BringToFront();
		}
		#endregion
		#region FINISH BUTTON CLICK
		private void WizardControl1_FinishButtonClick(object sender, EventArgs e)
		{
			Close();
		}
		#endregion
		#region CANCEL BUTTON CLICK
		private void WizardControl1_CancelButtonClick(object sender, EventArgs e)
		{
			MsgBoxResult result;
			// Only step 1 asks for confirmation and restores the cancel snapshot; on any other
			// step the form closes and files already written stay as they are.
			switch (WizardControl1.CurrentStepIndex)
			{
				case 1:
					result = Interaction.MsgBox("Are you sure you want to cancel all changes made since the last 'Apply'", MsgBoxStyle.YesNo, "Cancel Changes");
					if (result == MsgBoxResult.Yes)
					{
						// Setup.xml and SetupFilePath.xml are restored from the snapshot before
						// closing, so the closing handler runs after the rollback.
						CancelSetup();
						Close();
					}
					else
					{
					}
					break;
				default:
					Close();
					break;
			}
		}
		#endregion
		#region STEP 1
		//==========STEP 1============
		private void MapName()
		{
			mMapName = mdl_GIS_EA_Globals.GetMapName();
			// An empty map name closes the form, but control returns to LoadMapSetup, which
			// carries on with its remaining calls.
			if ((mMapName == ""))
			{
				System.Windows.Forms.MessageBox.Show("Map Name not found");
				Close();
			}
		}
		#endregion
		#region LOAD MAP SETUP
		private void LoadMapSetup()
		{
			MapName();
			// The order matters: the stored path is shown in the text box, CurrentSetupPath copies
			// it into mCurrentSetupPath, and only then can the cached table be loaded.
			DisplaySetupFilePath();
			CurrentSetupPath();
			DisplayCurrentSetupFile();
			if ((mCurrentSetupPath != ""))
			{
				// Single quotes are doubled for the DataView expression, so a map named A'B
				// becomes 'A''B'. A count of zero means no row is tagged with the open map.
				DataViewSub.RowFilter = "MapName = '" + (mMapName ?? "").Replace("'", "''") + "'";
				if ((DataViewSub.Count <= 0))
				{
					Interaction.MsgBox("WARNING: The Setup File MAY not be compatible with the current map." + '\r' + '\r' + "This is because the Setup File was not generated with the currently opened map." + '\r' + "Before continuing make sure the setup parameters fit the current map.", MsgBoxStyle.OkOnly, "Map Name Discrepancy");
				}
				// Puts the substation view back on its category filter after the temporary
				// map-name check.
				DataViewSub.RowFilter = "Constant LIKE 'Sub*'";
			}
			PrepareCancelSetup();
		}
		#endregion
		#region LEAVE MAP SETUP
		private void LeaveMapSetup()
		{
			SaveSetupFileChanges();
			PrepareCancelSetup();
		}
		#endregion
		#region MAP SETUP OPEN
		private void BtnMapSetupOpen_Click(object sender, EventArgs e)
		{
			// An empty result means the dialog was cancelled, and nothing changes.
			string SetupModelPath = GetFileLocSetup("{*.sup}|*.sup", "Find Setup .SUP File");
			if ((SetupModelPath == ""))
			{
				return;
			}
			// The chosen path is stored first and the file is copied into Setup.xml. The display
			// calls then reload from that cache.
			WriteSetupFilePath(SetupModelPath);
			WriteSetupFile(SetupModelPath);
			DisplaySetupFilePath();
			CurrentSetupPath();
			DisplayCurrentSetupFile();
		}
		private string GetFileLocSetup(string Filter, string Title)
		{
			string GetFileLoc = "";
			OpenFileDialogSetup.Reset();
			OpenFileDialogSetup.Filter = Filter;
			OpenFileDialogSetup.Title = Title;
			OpenFileDialogSetup.InitialDirectory = My.Settings.Default.SETUPPATH;
			System.Windows.Forms.DialogResult HaveFile = OpenFileDialogSetup.ShowDialog();
			if ((HaveFile == System.Windows.Forms.DialogResult.OK))
			{
				string dir = OpenFileDialogSetup.FileName;
				// The folder part is remembered as the next initial directory. For
				// "C:\Setups\a.sup" the last separator is at index 9, and Left(dir, 9) gives
				// "C:\Setups".
				int Char = dir.LastIndexOfAny(new[] { '\\', '/' });
				string lastPath = Strings.Left(dir, Char);
				My.Settings.Default.SETUPPATH = lastPath;
				My.Settings.Default.Save();
				GetFileLoc = OpenFileDialogSetup.FileName;
			}
			else
			{
				GetFileLoc = "";
			}
			return GetFileLoc;
		}
		#endregion
		#region MAP SETUP SAVE AS
		private void BtnMapSetupSaveAs_Click(object sender, EventArgs e)
		{
			// Save As needs a setup already open, because it re-tags the rows that are currently
			// loaded.
			if ((mCurrentSetupPath == ""))
			{
				return;
			}
			string SetupModelPath = NewFileLocSetup("{*.sup}|*.sup", "Save As Setup .SUP File");
			if ((SetupModelPath == ""))
			{
				return;
			}
			WriteSetupFilePath(SetupModelPath);
			DisplaySetupFilePath();
			CurrentSetupPath();
			// mCurrentSetupPath must already point at the new file, because SaveAsSetupFile writes
			// to it.
			SaveAsSetupFile();
			DisplayCurrentSetupFile();
		}
		#endregion
		#region MAP SETUP NEW
		private void BtnMapSetupNew_Click(object sender, EventArgs e)
		{
			string SetupModelPath = NewFileLocSetup("{*.sup}|*.sup", "Save As Setup .SUP File");
			if ((SetupModelPath == ""))
			{
				return;
			}
			WriteSetupFilePath(SetupModelPath);
			DisplaySetupFilePath();
			CurrentSetupPath();
			NewSetupFile();
			DisplayCurrentSetupFile();
		}
		private string NewFileLocSetup(string Filter, string Title)
		{
			string GetFileLoc = "";
			SaveFileDialog1.Reset();
			SaveFileDialog1.Filter = Filter;
			SaveFileDialog1.Title = Title;
			SaveFileDialog1.InitialDirectory = My.Settings.Default.SETUPPATH;
			System.Windows.Forms.DialogResult HaveFile = SaveFileDialog1.ShowDialog();
			if ((HaveFile == System.Windows.Forms.DialogResult.OK))
			{
				string dir = SaveFileDialog1.FileName;
				int Char = dir.LastIndexOfAny(new[] { '\\', '/' });
				string lastPath = Strings.Left(dir, Char);
				My.Settings.Default.SETUPPATH = lastPath;
				My.Settings.Default.Save();
				GetFileLoc = SaveFileDialog1.FileName;
			}
			else
			{
				GetFileLoc = "";
			}
			return GetFileLoc;
		}
		#endregion
		#region MAP SETUP DELETE
		private void BtnMapSetupDelete_Click(object sender, EventArgs e)
		{
			DeleteSetupFile();
		}
		#endregion
		#region MAP SETUP APPLY
		private void BtnMapSetupApply_Click(object sender, EventArgs e)
		{
			SaveSetupFileChanges();
			PrepareCancelSetup();
		}
		private void WriteSetupFilePath(string FilePath)
		{
			try
			{
				// The path table is cleared first, so it only ever holds the one row that the
				// display code reads at index 0.
				DataSetSetup1.tbl_SetupPath.Clear();
				System.Data.DataRow NewRow = DataSetSetup1.tbl_SetupPath.NewRow();
				NewRow["Path"] = FilePath;
				DataSetSetup1.tbl_SetupPath.Rows.Add(NewRow);
				DataSetSetup1.AcceptChanges();
				//Check to see if the directory exsits
				if ((FileSystem.Dir(mdl_GIS_EA_Globals.g_pSetupFilesDirectory, FileAttribute.Directory) == ""))
				{
					MakeDirPath(mdl_GIS_EA_Globals.g_pSetupFilesDirectory);
				}
				// Paths are built by plain concatenation, so g_pSetupFilesDirectory has to end
				// with a separator.
				DataSetSetup1.tbl_SetupPath.WriteXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "SetupFilePath.xml");
			}
			catch (Exception ex)
			{
				System.Windows.Forms.MessageBox.Show("Error: WriteSetupFilePath " + ex.Message);
			}
		}
		private void WriteSetupFile(string FilePath)
		{
			try
			{
				DataSetSetup1.DataTableSetup.Clear();
				// Reads the user's .sup into the table and later caches it as Setup.xml, which is
				// what DisplayCurrentSetupFile actually loads.
				DataSetSetup1.DataTableSetup.ReadXml(FilePath);
				DataViewSub.RowFilter = "MapName = '" + (mMapName ?? "").Replace("'", "''") + "'";
				// This check only warns; the file is still accepted and cached.
				if ((DataViewSub.Count <= 0))
				{
					Interaction.MsgBox("WARNING: The Setup File MAY not be compatible with the current map." + '\r' + '\r' + "This is because the Setup File was not generated with the currently opened map." + '\r' + "Before continuing make sure the setup parameters fit the current map.", MsgBoxStyle.OkOnly, "Map Name Discrepancy");
				}
				DataSetSetup1.AcceptChanges();
				//Check to see if the directory exsits
				if ((FileSystem.Dir(mdl_GIS_EA_Globals.g_pSetupFilesDirectory, FileAttribute.Directory) == ""))
				{
					MakeDirPath(mdl_GIS_EA_Globals.g_pSetupFilesDirectory);
				}
				DataSetSetup1.DataTableSetup.WriteXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "Setup.xml");
			}
			catch (Exception ex)
			{
				System.Windows.Forms.MessageBox.Show("Error: WriteSetupFile " + ex.Message);
			}
		}
		private void CurrentSetupPath()
		{
			if ((TxtMapSetupFile.Text != ""))
			{
				mCurrentSetupPath = TxtMapSetupFile.Text;
			}
			else
			{
				mCurrentSetupPath = "";
			}
		}
		private void DisplaySetupFilePath()
		{
			try
			{
				DataSetSetup1.tbl_SetupPath.Clear();
				// With no cached path file, the text box is blanked, and CurrentSetupPath then
				// treats the setup as absent.
				if (System.IO.File.Exists(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "SetupFilePath.xml"))
				{
					DataSetSetup1.tbl_SetupPath.ReadXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "SetupFilePath.xml");
					string SetupPath = "";
					if (DataSetSetup1.tbl_SetupPath.Rows.Count > 0)
					{
						if (!Information.IsDBNull(DataViewSetupPath[0]["Path"]))
						{
							if (DataViewSetupPath[0]["Path"].ToString() != "")
							{
								SetupPath = DataViewSetupPath[0]["Path"].ToString();
							}
						}
					}
					TxtMapSetupFile.Text = SetupPath;
				}
				else
				{
					TxtMapSetupFile.Text = "";
				}
			}
			catch (Exception ex)
			{
				System.Windows.Forms.MessageBox.Show("Error: DisplaySetupFilePath " + ex.Message);
			}
		}
		private void DisplayCurrentSetupFile()
		{
			try
			{
				if ((mCurrentSetupPath == ""))
				{
					// do nothing
				}
				else
				{
					// This checks that the user's .sup still exists, but the rows are read from
					// the cached Setup.xml copy.
					if (System.IO.File.Exists(mCurrentSetupPath))
					{
						DataSetSetup1.DataTableSetup.Clear();
						DataSetSetup1.DataTableSetup.ReadXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "Setup.xml");
					}
					else
					{
						Interaction.MsgBox("The Setup File does not exist", MsgBoxStyle.OkOnly, "File Doesn't Exist");
						TxtMapSetupFile.Text = "";
						mCurrentSetupPath = "";
						return;
					}
					// Each global array lists one Constant per parameter of its category, so a
					// valid setup has exactly one row per entry across all fifteen arrays.
					int SetupFileParamCount = mdl_GIS_EA_Globals.g_SubArray.Length + mdl_GIS_EA_Globals.g_PC1Array.Length + mdl_GIS_EA_Globals.g_PC2Array.Length + mdl_GIS_EA_Globals.g_SC1Array.Length + mdl_GIS_EA_Globals.g_SC2Array.Length + mdl_GIS_EA_Globals.g_LdrArray.Length + mdl_GIS_EA_Globals.g_RclArray.Length + mdl_GIS_EA_Globals.g_FuseArray.Length + mdl_GIS_EA_Globals.g_SecArray.Length + mdl_GIS_EA_Globals.g_OCDArray.Length + mdl_GIS_EA_Globals.g_RegArray.Length + mdl_GIS_EA_Globals.g_CapArray.Length + mdl_GIS_EA_Globals.g_XfmrArray.Length + mdl_GIS_EA_Globals.g_SwitchArray.Length + mdl_GIS_EA_Globals.g_ConArray.Length;
					if ((DataSetSetup1.DataTableSetup.Count != SetupFileParamCount))
					{
						Interaction.MsgBox("WARNING: The Setup File IS NOT compatible with the current map." + '\r' + '\r' + "This is because the Setup File does not contain the correct number of parameters." + '\r' + '\r' + "You must create a New Setup File to continue!", MsgBoxStyle.OkOnly, "Setup File Discrepancy");
						// A wrong row count forces a new file. If the save dialog is cancelled,
						// TemporarySetup.sup in the setup directory is used instead.
						string tempSetupModelFile = NewFileLocSetup("{*.sup}|*.sup", "Save As Setup .SUP File");
						if ((tempSetupModelFile == ""))
						{
							tempSetupModelFile = mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "TemporarySetup.sup";
						}
						WriteSetupFilePath(tempSetupModelFile);
						DisplaySetupFilePath();
						CurrentSetupPath();
						NewSetupFile();
						// This re-entry passes the count check, because NewSetupFile has just
						// written exactly one row per array entry to the current path.
						DisplayCurrentSetupFile();
						return;
					}
					// Each view shows one category by prefix. Because this is prefix matching, the
					// fuse view takes every Constant that starts with F.
					DataViewSub.RowFilter = "Constant LIKE 'Sub*'";
					DataViewPC1.RowFilter = "Constant LIKE 'PC1*'";
					DataViewPC2.RowFilter = "Constant LIKE 'PC2*'";
					DataViewSC1.RowFilter = "Constant LIKE 'SC1*'";
					DataViewSC2.RowFilter = "Constant LIKE 'SC2*'";
					DataViewLdr.RowFilter = "Constant LIKE 'Ldr*'";
					DataViewRcl.RowFilter = "Constant LIKE 'Rcl*'";
					DataViewFuse.RowFilter = "Constant LIKE 'F*'";
					DataViewSec.RowFilter = "Constant LIKE 'SEC*'";
					DataViewOCD.RowFilter = "Constant LIKE 'OCD*'";
					DataViewReg.RowFilter = "Constant LIKE 'Reg*'";
					DataViewCap.RowFilter = "Constant LIKE 'Cap*'";
					DataViewXfmr.RowFilter = "Constant LIKE 'Xfmr*'";
					DataViewSwitch.RowFilter = "Constant LIKE 'Sw*'";
					DataViewCon.RowFilter = "Constant LIKE 'Con*'";
					DataSetSetup1.AcceptChanges();
				}
			}
			catch (Exception)
			{
				System.Windows.Forms.MessageBox.Show("Error: DisplayCurrentSetupFile");
			}
		}
		private void SaveAsSetupFile()
		{
			try
			{
				// Round-trips through Setup.xml so the table is reloaded from its committed state
				// before the rows are re-tagged.
				DataSetSetup1.AcceptChanges();
				DataSetSetup1.DataTableSetup.WriteXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "Setup.xml");
				DataSetSetup1.DataTableSetup.Clear();
				DataSetSetup1.DataTableSetup.ReadXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "Setup.xml");
				//Substation
				SaveAsSetupFileEach("Sub", mdl_GIS_EA_Globals.g_SubArray, DataViewSub);
				SaveAsSetupFileEach("PC1", mdl_GIS_EA_Globals.g_PC1Array, DataViewPC1);
				SaveAsSetupFileEach("PC2", mdl_GIS_EA_Globals.g_PC2Array, DataViewPC2);
				SaveAsSetupFileEach("SC1", mdl_GIS_EA_Globals.g_SC1Array, DataViewSC1);
				SaveAsSetupFileEach("SC2", mdl_GIS_EA_Globals.g_SC2Array, DataViewSC2);
				SaveAsSetupFileEach("Ldr", mdl_GIS_EA_Globals.g_LdrArray, DataViewLdr);
				SaveAsSetupFileEach("Rcl", mdl_GIS_EA_Globals.g_RclArray, DataViewRcl);
				SaveAsSetupFileEach("F", mdl_GIS_EA_Globals.g_FuseArray, DataViewFuse);
				SaveAsSetupFileEach("SEC", mdl_GIS_EA_Globals.g_SecArray, DataViewSec);
				SaveAsSetupFileEach("OCD", mdl_GIS_EA_Globals.g_OCDArray, DataViewOCD);
				SaveAsSetupFileEach("Reg", mdl_GIS_EA_Globals.g_RegArray, DataViewReg);
				SaveAsSetupFileEach("Cap", mdl_GIS_EA_Globals.g_CapArray, DataViewCap);
				SaveAsSetupFileEach("Xfmr", mdl_GIS_EA_Globals.g_XfmrArray, DataViewXfmr);
				SaveAsSetupFileEach("Sw", mdl_GIS_EA_Globals.g_SwitchArray, DataViewSwitch);
				SaveAsSetupFileEach("Con", mdl_GIS_EA_Globals.g_ConArray, DataViewCon);
				DataSetSetup1.AcceptChanges();
				// The table is written to the new .sup and to the cache, keeping the two in step.
				DataSetSetup1.DataTableSetup.WriteXml(mCurrentSetupPath);
				DataSetSetup1.DataTableSetup.WriteXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "Setup.xml");
				DataView1.RowFilter = "MapName <> ''";
			}
			catch (Exception ex)
			{
				System.Windows.Forms.MessageBox.Show("Error: SaveAsNewSetupFile " + ex.Message);
			}
		}
		private void SaveAsSetupFileEach(string Constant, string[] Array, System.Data.DataView DV)
		{
			try
			{
				DataView1.RowFilter = "Constant LIKE '" + Constant + "*'";
				int TheCount = Array.Length;
				int i = 0;
				// Indexes DV from 0 to Length-1, so the view must hold at least as many rows as
				// the array. A shorter view throws, the error is shown, and the remaining rows of
				// that category stay untagged.
				while (i <= TheCount - 1)
				{
					System.Data.DataRowView rowView = DV[i];
					rowView["MapName"] = mMapName;
					rowView.EndEdit();
					i += 1;
				}
			}
			catch (Exception ex)
			{
				System.Windows.Forms.MessageBox.Show("Error: SaveAsSetupFileEach " + ex.Message);
			}
		}
		#endregion
		#region MAP SETUP NEW
		private void NewSetupFile()
		{
			try
			{
				// Builds the table from scratch: the rows follow the category order below and,
				// within each category, the array order.
				DataSetSetup1.DataTableSetup.Clear();
				NewSetupFileEach(mdl_GIS_EA_Globals.g_SubArray, DataViewSub);
				NewSetupFileEach(mdl_GIS_EA_Globals.g_PC1Array, DataViewPC1);
				NewSetupFileEach(mdl_GIS_EA_Globals.g_PC2Array, DataViewPC2);
				NewSetupFileEach(mdl_GIS_EA_Globals.g_SC1Array, DataViewSC1);
				NewSetupFileEach(mdl_GIS_EA_Globals.g_SC2Array, DataViewSC2);
				NewSetupFileEach(mdl_GIS_EA_Globals.g_LdrArray, DataViewLdr);
				NewSetupFileEach(mdl_GIS_EA_Globals.g_RclArray, DataViewRcl);
				NewSetupFileEach(mdl_GIS_EA_Globals.g_FuseArray, DataViewFuse);
				NewSetupFileEach(mdl_GIS_EA_Globals.g_SecArray, DataViewSec);
				NewSetupFileEach(mdl_GIS_EA_Globals.g_OCDArray, DataViewOCD);
				NewSetupFileEach(mdl_GIS_EA_Globals.g_RegArray, DataViewReg);
				NewSetupFileEach(mdl_GIS_EA_Globals.g_CapArray, DataViewCap);
				NewSetupFileEach(mdl_GIS_EA_Globals.g_XfmrArray, DataViewXfmr);
				NewSetupFileEach(mdl_GIS_EA_Globals.g_SwitchArray, DataViewSwitch);
				NewSetupFileEach(mdl_GIS_EA_Globals.g_ConArray, DataViewCon);
				DataSetSetup1.AcceptChanges();
				DataSetSetup1.DataTableSetup.WriteXml(mCurrentSetupPath);
				DataSetSetup1.DataTableSetup.WriteXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "Setup.xml");
			}
			catch (Exception ex)
			{
				System.Windows.Forms.MessageBox.Show("Error: AddNewSetupFile " + ex.Message);
			}
		}
		private void NewSetupFileEach(string[] Array, System.Data.DataView DV)
		{
			try
			{
				int TheCount = Array.Length;
				int i = 0;
				while (i <= TheCount - 1)
				{
					// AddNew on a filtered view adds the row to the underlying table. The Constant
					// then decides which category view it appears in.
					System.Data.DataRowView rowView = DV.AddNew();
					rowView["MapName"] = mMapName;
					rowView["Constant"] = Array[i];
					rowView.EndEdit();
					i += 1;
				}
			}
			catch (Exception ex)
			{
				System.Windows.Forms.MessageBox.Show("Error: AddNewSetupFileEach " + ex.Message);
			}
		}
		#endregion
		#region MAP SETUP DELETE
		private void DeleteSetupFile()
		{
			try
			{
				MsgBoxResult result;
				if ((mCurrentSetupPath == ""))
				{
					// do nothing
				}
				else
				{
					if (System.IO.File.Exists(mCurrentSetupPath))
					{
						result = Interaction.MsgBox("Are you sure you want to DELETE the setup file: " + '\r' + mCurrentSetupPath, MsgBoxStyle.YesNo, "Delete Setup File");
						if ((result == MsgBoxResult.Yes))
						{
							// The whole dataset, including the path table, is cleared before the
							// files are removed.
							DataSetSetup1.Clear();
							//Delete the cached setup files
							System.IO.File.Delete(mCurrentSetupPath);
							System.IO.File.Delete(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "Setup.xml");
							System.IO.File.Delete(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "SetupFilePath.xml");
							TxtMapSetupFile.Text = "";
						}
						else
						{
							// do nothing
						}
					}
					else
					{
						// do nothing 
					}
				}
			}
			catch (Exception ex)
			{
				System.Windows.Forms.MessageBox.Show("Error: DeleteSetupFile " + ex.Message);
			}
		}
		/// <summary>
		/// With no setup path this does nothing, so the cache files keep their previous contents.
		/// </summary>
		private void SaveSetupFileChanges()
		{
			try
			{
				if ((mCurrentSetupPath == ""))
				{
					// do nothing
				}
				else
				{
					DataSetSetup1.AcceptChanges();
					DataSetSetup1.DataTableSetup.WriteXml(mCurrentSetupPath);
					DataSetSetup1.DataTableSetup.WriteXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "Setup.xml");
					// The path table is rewritten as well, so SetupFilePath.xml matches the file
					// just saved.
					DataSetSetup1.tbl_SetupPath.WriteXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "SetupFilePath.xml");
				}
			}
			catch (Exception)
			{
				System.Windows.Forms.MessageBox.Show("Error: SaveSetupFileChanges");
			}
		}
		#endregion
		#region PREPARE CANCEL SETUP
		private void PrepareCancelSetup()
		{
			//Check to see if the directory exsits
			if ((FileSystem.Dir(mdl_GIS_EA_Globals.g_pSetupFilesDirectory, FileAttribute.Directory) == ""))
			{
				MakeDirPath(mdl_GIS_EA_Globals.g_pSetupFilesDirectory);
			}
			// A fresh, empty dataset is used so the snapshot never includes unsaved edits held in
			// DataSetSetup1.
			DataSetSetup CancelSetupSet = new DataSetSetup();
			if (System.IO.File.Exists(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "Setup.xml"))
			{
				CancelSetupSet.DataTableSetup.ReadXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "Setup.xml");
				CancelSetupSet.DataTableSetup.WriteXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "CancelSetup.xml");
			}
			else
			{
				// When there is no cached setup, an empty table is written, so CancelSetup always
				// has a file to read, and restoring it empties the setup.
				CancelSetupSet.DataTableSetup.WriteXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "CancelSetup.xml");
			}
			//Setup Path
			if (System.IO.File.Exists(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "SetupFilePath.xml"))
			{
				CancelSetupSet.tbl_SetupPath.ReadXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "SetupFilePath.xml");
				CancelSetupSet.tbl_SetupPath.WriteXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "CancelFilePath.xml");
			}
			else
			{
				CancelSetupSet.tbl_SetupPath.WriteXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "CancelFilePath.xml");
			}
		}
		#endregion
		#region CANCEL SETUP
		private void CancelSetup()
		{
			// There is no error handling here. It relies on PrepareCancelSetup having created both
			// snapshot files, which LoadMapSetup does before step 1 can be cancelled.
			DataSetSetup CancelSetupSet = new DataSetSetup();
			CancelSetupSet.DataTableSetup.ReadXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "CancelSetup.xml");
			CancelSetupSet.DataTableSetup.WriteXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "Setup.xml");
			CancelSetupSet.tbl_SetupPath.ReadXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "CancelFilePath.xml");
			CancelSetupSet.tbl_SetupPath.WriteXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + "SetupFilePath.xml");
		}
		#endregion
		private void MakeDirPath(string DirName)
		{
			int Pos = 0;
			do
			{
				// Walks the path one backslash at a time, creating each missing level. For
				// "C:\A\B\" the backslashes fall at 3, 5 and 7, giving "C:" (skipped as a drive),
				// "C:\A" and "C:\A\B". The loop stops when Pos reaches the length, so the path
				// should end with a backslash.
				Pos = Strings.InStr((Pos + 1), DirName, "\\", CompareMethod.Binary);
				string SubDir = Strings.Left(DirName, (Pos - 1));
				bool checkExists;
				if ((Strings.Right(SubDir, 1) != ":"))
				{
					checkExists = (FileSystem.Dir(SubDir, FileAttribute.Directory) != "");
				}
				else
				{
					checkExists = true;
				}
				if ((!checkExists))
				{
					FileSystem.MkDir(SubDir);
				}
			} while (!((Pos >= DirName.Length)));
		}
		#region SAVE SETUP TO TXT
		private void Btn_SaveSetupAsTxt_Click(object sender, EventArgs e)
		{
			// added to allow the user to save the setup as a .txt file for documentation purposes, adapted from BtnMapSetupSaveAs
			string SetupModelPath = NewFileLocTxtSetup("{*.txt}|*.txt", "Save the setup as a .txt file");
			if ((SetupModelPath == ""))
			{
				return;
			}
			// Pending edits are saved first, so the exported text reflects what is on screen.
			SaveSetupFileChanges();
			ExportTxtSetup(SetupModelPath);
		}
		private string NewFileLocTxtSetup(string Filter, string Title)
		{
			string GetFileLoc = "";
			SaveFileDialog1.Reset();
			SaveFileDialog1.Filter = Filter;
			SaveFileDialog1.Title = Title;
			// The text export remembers its own folder, SETUPTXTPATH, separate from the .sup
			// folder.
			SaveFileDialog1.InitialDirectory = My.Settings.Default.SETUPTXTPATH;
			System.Windows.Forms.DialogResult HaveFile = SaveFileDialog1.ShowDialog();
			if ((HaveFile == System.Windows.Forms.DialogResult.OK))
			{
				string dir = SaveFileDialog1.FileName;
				int Char = dir.LastIndexOfAny(new[] { '\\', '/' });
				string lastPath = Strings.Left(dir, Char);
				My.Settings.Default.SETUPTXTPATH = lastPath;
				My.Settings.Default.Save();
				GetFileLoc = SaveFileDialog1.FileName;
			}
			else
			{
				GetFileLoc = "";
			}
			return GetFileLoc;
		}
		#endregion
	}
}
