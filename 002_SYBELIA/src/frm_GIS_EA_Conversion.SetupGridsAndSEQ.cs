/*
 * Connects the Sec, OCD, Reg, Cap, Xfmr, Switch and Con setup grids to a selection dialog, and
 * manages the base .SEQ file. Clicking column 3 opens frm_SetupHelp: row 0 picks a layer, and
 * later rows pick a field of that layer with a layout chosen by row number. The choice is read
 * back from this form's cancel, mLayerName, mFieldName and mIsChecked fields. Help text is looked
 * up in txt_SetupHelp.txt by keys such as "Cap-8". The SEQ path is kept in SEQfilepath.xml and the
 * parsed rows in SEQfile.xml; the parsed file is discarded whenever no path or no rows remain.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace SYBELIA
{
	public partial class frm_GIS_EA_Conversion : System.Windows.Forms.Form
	{
		#region "Create Setup Charts Methods"

		/// <summary>
		/// Column 3 is the only column that reacts. Field rows need row 0 filled first, because the
		/// field list comes from the layer parsed out of it; otherwise LayerNameNotSet runs and no
		/// dialog opens. After the modal dialog, cancel aborts; otherwise a non-empty name goes
		/// into Value and mIsChecked goes into FieldOrConstant.
		/// </summary>
		private void DataGridSec_CellClick(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
				if (e.ColumnIndex == 3)
				{
					var SetupHelp = new frm_SetupHelp();
					// The dialog gets this form as its caller; the values checked after ShowDialog
					// are this form's own fields.
					SetupHelp.mycallerMapSetupHelp = this;
					// Pull up next form for layer or field selection.
					int i = e.RowIndex;
					string LayerCode = "Sec";
					if (i == 0)
					{
						SetupHelp.IsLayer = true;
						// The help key is the layer code, a dash and the row index, e.g. "Sec-0"
						// for the layer row.
						SetupHelp.FieldDescription = GetHelpString(LayerCode + "-" + i);
						SetupHelp.ShowDialog();
						if (cancel)
							return;
						if (mLayerName != "")
						{
							DataViewSec[i]["Value"] = mLayerName;
							DataViewSec[i]["FieldOrConstant"] = mIsChecked;
							// The layer row commits only when a name came back; field rows commit
							// after every dialog that was not cancelled.
							DataSetSetup1.AcceptChanges();
						}
					}
					else
					{
						if (DataViewSec[0]["Value"].ToString() != "")
						{
							string LayerNameIn = ParseOutLayerName(DataViewSec[0]["Value"].ToString(), 0);
							SetupHelp.LayerName = LayerNameIn;
							SetupHelp.FieldDescription = GetHelpString(LayerCode + "-" + i);
							// Row 1 gets the LCP layout, row 2 phase options and rows 7 to 12
							// true/false; rows 3 to 6 and any higher row keep the dialog's default
							// layout.
							switch (i)
							{
								case 1:
									{
										SetupHelp.LCPFieldLayout = true;
										break;
									}

								case 2:
									{
										SetupHelp.PhaseOptionsLayout = true;
										break;
									}

								case 3:
									{
										break;
									}

								case 4:
									{
										break;
									}

								case 5:
									{
										break;
									}

								case 6:
									{
										break;
									}

								case 7:
									{
										SetupHelp.TrueFalseLayout = true;
										break;
									}

								case 8:
									{
										SetupHelp.TrueFalseLayout = true;
										break;
									}

								case 9:
									{
										SetupHelp.TrueFalseLayout = true;
										break;
									}

								case 10:
									{
										SetupHelp.TrueFalseLayout = true;
										break;
									}

								case 11:
									{
										SetupHelp.TrueFalseLayout = true;
										break;
									}

								case 12:
									{
										SetupHelp.TrueFalseLayout = true;
										break;
									}
							}
						}
						else
						{
							LayerNameNotSet();
							return;
						}

						SetupHelp.ShowDialog();
						if (cancel)
							return;
						if (mFieldName != "")
						{
							DataViewSec[i]["Value"] = mFieldName;
							DataViewSec[i]["FieldOrConstant"] = mIsChecked;
						}

						DataSetSetup1.AcceptChanges();
					}
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// A value typed into column 2 resets FieldOrConstant to false, overriding the flag the
		/// dialog set for that row.
		/// </summary>
		private void DataGridViewSec_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
				if (e.ColumnIndex == 2)
				{
					var i = e.RowIndex;
					// Row index -1 is the header, which has no view row.
					if (i == -1)
						return;

					DataViewSec[i]["FieldOrConstant"] = false;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// Same flow as the Sec grid with code "OCD" and the same row-to-layout mapping.
		/// </summary>
		private void DataGridOCD_CellClick(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
				if (e.ColumnIndex == 3)
				{
					var SetupHelp = new frm_SetupHelp();
					SetupHelp.mycallerMapSetupHelp = this;
					// Pull up next form for layer or field selection.
					int i = e.RowIndex;
					string LayerCode = "OCD";
					if (i == 0)
					{
						SetupHelp.IsLayer = true;
						SetupHelp.FieldDescription = GetHelpString(LayerCode + "-" + i);
						SetupHelp.ShowDialog();
						if (cancel)
							return;
						if (mLayerName != "")
						{
							DataViewOCD[i]["Value"] = mLayerName;
							DataViewOCD[i]["FieldOrConstant"] = mIsChecked;
							DataSetSetup1.AcceptChanges();
						}
					}
					else
					{
						if (DataViewOCD[0]["Value"].ToString() != "")
						{
							string LayerNameIn = ParseOutLayerName(DataViewOCD[0]["Value"].ToString(), 0);
							SetupHelp.LayerName = LayerNameIn;
							SetupHelp.FieldDescription = GetHelpString(LayerCode + "-" + i);
							switch (i)
							{
								case 1:
									{
										SetupHelp.LCPFieldLayout = true;
										break;
									}

								case 2:
									{
										SetupHelp.PhaseOptionsLayout = true;
										break;
									}

								case 3:
									{
										break;
									}

								case 4:
									{
										break;
									}

								case 5:
									{
										break;
									}

								case 6:
									{
										break;
									}

								case 7:
									{
										SetupHelp.TrueFalseLayout = true;
										break;
									}

								case 8:
									{
										SetupHelp.TrueFalseLayout = true;
										break;
									}

								case 9:
									{
										SetupHelp.TrueFalseLayout = true;
										break;
									}

								case 10:
									{
										SetupHelp.TrueFalseLayout = true;
										break;
									}

								case 11:
									{
										SetupHelp.TrueFalseLayout = true;
										break;
									}

								case 12:
									{
										SetupHelp.TrueFalseLayout = true;
										break;
									}
							}
						}
						else
						{
							LayerNameNotSet();
							return;
						}

						SetupHelp.ShowDialog();
						if (cancel)
							return;
						if (mFieldName != "")
						{
							DataViewOCD[i]["Value"] = mFieldName;
							DataViewOCD[i]["FieldOrConstant"] = mIsChecked;
						}

						DataSetSetup1.AcceptChanges();
					}
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		private void DataGridViewOCD_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
				if (e.ColumnIndex == 2)
				{
					var i = e.RowIndex;
					if (i == -1)
						return;
					DataViewOCD[i]["FieldOrConstant"] = false;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// Code "Reg": row 2 phase options, row 4 the 1ph/3ph layout, row 5 the control layout; row
		/// 1 and the remaining rows get the default.
		/// </summary>
		private void DataGridReg_CellClick(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
				if (e.ColumnIndex == 3)
				{
					var SetupHelp = new frm_SetupHelp();
					SetupHelp.mycallerMapSetupHelp = this;
					// Pull up next form for layer or field selection.
					int i = e.RowIndex;
					string LayerCode = "Reg";
					if (i == 0)
					{
						SetupHelp.IsLayer = true;
						SetupHelp.FieldDescription = GetHelpString(LayerCode + "-" + i);
						SetupHelp.ShowDialog();
						if (cancel)
							return;
						if (mLayerName != "")
						{
							DataViewReg[i]["Value"] = mLayerName;
							DataViewReg[i]["FieldOrConstant"] = mIsChecked;
							DataSetSetup1.AcceptChanges();
						}
					}
					else
					{
						if (DataViewReg[0]["Value"].ToString() != "")
						{
							string LayerNameIn = ParseOutLayerName(DataViewReg[0]["Value"].ToString(), 0);
							SetupHelp.LayerName = LayerNameIn;
							SetupHelp.FieldDescription = GetHelpString(LayerCode + "-" + i);
							switch (i)
							{
								case 2:
									{
										SetupHelp.PhaseOptionsLayout = true;
										break;
									}

								case 3:
									{
										break;
									}

								case 4:
									{
										SetupHelp.Reg1ph3phLayout = true;
										break;
									}

								case 5:
									{
										SetupHelp.RegControlLayout = true;
										break;
									}
							}
						}
						else
						{
							LayerNameNotSet();
							return;
						}

						SetupHelp.ShowDialog();
						if (cancel)
							return;
						if (mFieldName != "")
						{
							DataViewReg[i]["Value"] = mFieldName;
							DataViewReg[i]["FieldOrConstant"] = mIsChecked;
						}

						DataSetSetup1.AcceptChanges();
					}
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		private void DataGridViewReg_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
				if (e.ColumnIndex == 2)
				{
					var i = e.RowIndex;
					if (i == -1)
						return;
					DataViewReg[i]["FieldOrConstant"] = false;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// Code "Cap": row 2 phase options, 8 switch type, 9 switch status, 13 connection; other
		/// rows get the default.
		/// </summary>
		private void DataGridCap_CellClick(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
				if (e.ColumnIndex == 3)
				{
					var SetupHelp = new frm_SetupHelp();
					SetupHelp.mycallerMapSetupHelp = this;
					// Pull up next form for layer or field selection.
					int i = e.RowIndex;
					string LayerCode = "Cap";
					if (i == 0)
					{
						SetupHelp.IsLayer = true;
						SetupHelp.FieldDescription = GetHelpString(LayerCode + "-" + i);
						SetupHelp.ShowDialog();
						if (cancel)
							return;
						if (mLayerName != "")
						{
							DataViewCap[i]["Value"] = mLayerName;
							DataViewCap[i]["FieldOrConstant"] = mIsChecked;
							DataSetSetup1.AcceptChanges();
						}
					}
					else
					{
						if (DataViewCap[0]["Value"].ToString() != "")
						{
							string LayerNameIn = ParseOutLayerName(DataViewCap[0]["Value"].ToString(), 0);
							SetupHelp.LayerName = LayerNameIn;
							SetupHelp.FieldDescription = GetHelpString(LayerCode + "-" + i);
							switch (i)
							{
								case 2:
									{
										SetupHelp.PhaseOptionsLayout = true;
										break;
									}

								case 8:
									{
										SetupHelp.CapSwitchTypeLayout = true;
										break;
									}

								case 9:
									{
										SetupHelp.CapSwitchStatusLayout = true;
										break;
									}

								case 13:
									{
										SetupHelp.CapConnectionLayout = true;
										break;
									}
							}
						}
						else
						{
							LayerNameNotSet();
							return;
						}

						SetupHelp.ShowDialog();
						if (cancel)
							return;
						if (mFieldName != "")
						{
							DataViewCap[i]["Value"] = mFieldName;
							DataViewCap[i]["FieldOrConstant"] = mIsChecked;
						}

						DataSetSetup1.AcceptChanges();
					}
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		private void DataGridViewCap_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
				if (e.ColumnIndex == 2)
				{
					var i = e.RowIndex;
					if (i == -1)
						return;
					DataViewCap[i]["FieldOrConstant"] = false;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// Code "Xfmr": row 2 phase options and row 19 true/false.
		/// </summary>
		private void DataGridXfmr_CellClick(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
				if (e.ColumnIndex == 3)
				{
					var SetupHelp = new frm_SetupHelp();
					SetupHelp.mycallerMapSetupHelp = this;
					// Pull up next form for layer or field selection.
					int i = e.RowIndex;
					string LayerCode = "Xfmr";
					if (i == 0)
					{
						SetupHelp.IsLayer = true;
						SetupHelp.FieldDescription = GetHelpString(LayerCode + "-" + i);
						SetupHelp.ShowDialog();
						if (cancel)
							return;
						if (mLayerName != "")
						{
							DataViewXfmr[i]["Value"] = mLayerName;
							DataViewXfmr[i]["FieldOrConstant"] = mIsChecked;
							DataSetSetup1.AcceptChanges();
						}
					}
					else
					{
						if (DataViewXfmr[0]["Value"].ToString() != "")
						{
							string LayerNameIn = ParseOutLayerName(DataViewXfmr[0]["Value"].ToString(), 0);
							SetupHelp.LayerName = LayerNameIn;
							SetupHelp.FieldDescription = GetHelpString(LayerCode + "-" + i);
							switch (i)
							{
								case 2:
									{
										SetupHelp.PhaseOptionsLayout = true;
										break;
									}

								case 19:
									{
										SetupHelp.TrueFalseLayout = true;
										break;
									}
							}
						}
						else
						{
							LayerNameNotSet();
							return;
						}

						SetupHelp.ShowDialog();
						if (cancel)
							return;
						if (mFieldName != "")
						{
							DataViewXfmr[i]["Value"] = mFieldName;
							DataViewXfmr[i]["FieldOrConstant"] = mIsChecked;
						}

						DataSetSetup1.AcceptChanges();
					}
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		private void DataGridViewXfmr_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
				if (e.ColumnIndex == 2)
				{
					var i = e.RowIndex;
					if (i == -1)
						return;
					DataViewXfmr[i]["FieldOrConstant"] = false;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// Code "Sw": row 2 same-as-upline phase and row 4 status; row 3 and other rows get the
		/// default.
		/// </summary>
		private void DataGridSwitch_CellClick(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
				if (e.ColumnIndex == 3)
				{
					var SetupHelp = new frm_SetupHelp();
					SetupHelp.mycallerMapSetupHelp = this;
					// Pull up next form for layer or field selection.
					int i = e.RowIndex;
					string LayerCode = "Sw";
					if (i == 0)
					{
						SetupHelp.IsLayer = true;
						SetupHelp.FieldDescription = GetHelpString(LayerCode + "-" + i);
						SetupHelp.ShowDialog();
						if (cancel)
							return;
						if (mLayerName != "")
						{
							DataViewSwitch[i]["Value"] = mLayerName;
							DataViewSwitch[i]["FieldOrConstant"] = mIsChecked;
							DataSetSetup1.AcceptChanges();
						}
					}
					else
					{
						if (DataViewSwitch[0]["Value"].ToString() != "")
						{
							string LayerNameIn = ParseOutLayerName(DataViewSwitch[0]["Value"].ToString(), 0);
							SetupHelp.LayerName = LayerNameIn;
							SetupHelp.FieldDescription = GetHelpString(LayerCode + "-" + i);
							switch (i)
							{
								case 2:
									{
										SetupHelp.PhaseSameAsUplineLayout = true;
										break;
									}

								case 3:
									{
										break;
									}

								case 4:
									{
										SetupHelp.SwStatusLayout = true;
										break;
									}
							}
						}
						else
						{
							LayerNameNotSet();
							return;
						}

						SetupHelp.ShowDialog();
						if (cancel)
							return;
						if (mFieldName != "")
						{
							DataViewSwitch[i]["Value"] = mFieldName;
							DataViewSwitch[i]["FieldOrConstant"] = mIsChecked;
						}

						DataSetSetup1.AcceptChanges();
					}
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		private void DataGridViewSwitch_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
				if (e.ColumnIndex == 2)
				{
					var i = e.RowIndex;
					if (i == -1)
						return;
					DataViewSwitch[i]["FieldOrConstant"] = false;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// Code "Con": row 17 load-interrupt, 18 true/false, 19 type; every other row gets the
		/// default.
		/// </summary>
		private void DataGridCon_CellClick(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
				if (e.ColumnIndex == 3)
				{
					var SetupHelp = new frm_SetupHelp();
					SetupHelp.mycallerMapSetupHelp = this;
					// Pull up next form for layer or field selection.
					int i = e.RowIndex;
					string LayerCode = "Con";
					if (i == 0)
					{
						SetupHelp.IsLayer = true;
						SetupHelp.FieldDescription = GetHelpString(LayerCode + "-" + i);
						SetupHelp.ShowDialog();
						if (cancel)
							return;
						if (mLayerName != "")
						{
							DataViewCon[i]["Value"] = mLayerName;
							DataViewCon[i]["FieldOrConstant"] = mIsChecked;
							DataSetSetup1.AcceptChanges();
						}
					}
					else
					{
						if (DataViewCon[0]["Value"].ToString() != "")
						{
							string LayerNameIn = ParseOutLayerName(DataViewCon[0]["Value"].ToString(), 0);
							SetupHelp.LayerName = LayerNameIn;
							SetupHelp.FieldDescription = GetHelpString(LayerCode + "-" + i);
							switch (i)
							{
								case 17:
									{
										SetupHelp.LoadInterruptLayout = true;
										break;
									}

								case 18:
									{
										SetupHelp.TrueFalseLayout = true;
										break;
									}

								case 19:
									{
										SetupHelp.ConTypeLayout = true;
										break;
									}
							}
						}
						else
						{
							LayerNameNotSet();
							return;
						}

						SetupHelp.ShowDialog();
						if (cancel)
							return;
						if (mFieldName != "")
						{
							DataViewCon[i]["Value"] = mFieldName;
							DataViewCon[i]["FieldOrConstant"] = mIsChecked;
						}

						DataSetSetup1.AcceptChanges();
					}
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		private void DataGridViewCon_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{
			try
			{
				if (e.ColumnIndex == 2)
				{
					var i = e.RowIndex;
					if (i == -1)
						return;
					DataViewCon[i]["FieldOrConstant"] = false;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}



		/// <summary>
		/// Scans txt_SetupHelp.txt in APPDIR for a line that, right-trimmed, equals StartString.
		/// Lines up to a "+" line form the description, then lines up to a blank line form the code
		/// part. Each line gets a trailing space, and two carriage returns join the parts. Example:
		/// "Cap-2", "Phase of", "unit", "+", "A B C", "" gives "Phase of unit \r\rA B C ". An
		/// unknown key or an error returns an empty string.
		/// </summary>
		private string GetHelpString(string StartString)
		{
			try
			{
				var tr = new StreamReader(My.Settings.Default.APPDIR + "txt_SetupHelp.txt");
				var sbDesc = new StringBuilder();
				var sbCode = new StringBuilder();
				string strLine;
				string fieldC;
				while (!(tr.EndOfStream))
				{
					strLine = tr.ReadLine();
					fieldC = Strings.RTrim(strLine);
					if (fieldC == StartString)
					{
						strLine = tr.ReadLine();
						fieldC = Strings.RTrim(strLine);
						while (fieldC != "+")
						{
							sbDesc.Append(fieldC + " ");
							strLine = tr.ReadLine();
							fieldC = Strings.RTrim(strLine);
						}

						strLine = tr.ReadLine();
						fieldC = Strings.RTrim(strLine);
						while (fieldC != "")
						{
							sbCode.Append(fieldC + " ");
							strLine = tr.ReadLine();
							fieldC = Strings.RTrim(strLine);
						}

						tr.Close();
						return sbDesc.ToString() + '\r' + '\r' + sbCode.ToString();
					}
				}

				return "";
			}
			catch (Exception ex)
			{
				MessageBox.Show("Error- GetHelpString " + ex.Message);
			}

			return "";
		}

		/// <summary>
		/// Reloads the SEQ state from disk; without a stored path, Next stays disabled until a file
		/// is browsed.
		/// </summary>
		private void LoadModelEquipSetup()
		{
			DisplayCurrentSEQFilePath();
			if (txtCurrentSEQPath.Text == "")
			{
				WizardControl1.NextButtonEnabled = false;
			}

			DataSetSEQfile1.AcceptChanges();
		}

		#endregion "Create Setup Charts Methods"

		#region "SEQ Wizard Methods"

		/// <summary>
		/// Rebuilds DataSetSEQfile1 from the two XML files. The path comes from the first row of
		/// SEQfilepath.xml when that row is neither null nor empty. Without a path file, a leftover
		/// SEQfile.xml is deleted. With a path, SEQfile.xml is loaded; an empty table or an empty
		/// path deletes both files and clears the dataset. File.Delete does not throw for a missing
		/// file.
		/// </summary>
		private void DisplayCurrentSEQFilePath()
		{
			try
			{
				// Cleared first so the rows read below are not merged with those from an earlier
				// load.
				DataSetSEQfile1.Clear();
				string SEQfilepath;
				if (File.Exists(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + @"SEQfilepath.xml"))
				{
					DataSetSEQfile1.tbl_SEQPath.ReadXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + @"SEQfilepath.xml");
					SEQfilepath = "";
					if (DataSetSEQfile1.tbl_SEQPath.Rows.Count != 0)
					{
						if (!Information.IsDBNull(DataViewSEQPath[0]["Path"]))
						{
							if ((DataViewSEQPath[0]["Path"].ToString() != ""))
							{
								SEQfilepath = DataViewSEQPath[0]["Path"].ToString();
							}
						}
					}

					txtCurrentSEQPath.Text = SEQfilepath;
				}
				else
				{
					if (File.Exists(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + @"SEQfile.xml"))
					{
						File.Delete(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + @"SEQfile.xml");
					}

					txtCurrentSEQPath.Text = "";
					return;
				}

				// Load DataSetSEQfile with xml seq file.
				if (txtCurrentSEQPath.Text != "")
				{
					if (File.Exists(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + @"SEQfile.xml"))
					{
						DataSetSEQfile1.tbl_SEQ.ReadXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + @"SEQfile.xml");
						if (DataSetSEQfile1.tbl_SEQ.Rows.Count == 0)
						{
							File.Delete(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + @"SEQfile.xml");
							File.Delete(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + @"SEQfilepath.xml");
							DataSetSEQfile1.Clear();
						}
					}
				}
				else
				{
					File.Delete(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + @"SEQfile.xml");
					File.Delete(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + @"SEQfilepath.xml");
					DataSetSEQfile1.Clear();
				}
			}
			catch (Exception)
			{
				MessageBox.Show("Error: DisplayCurrentSEQFilePath");
			}
		}

		/// <summary>
		/// Picks a file, stores its path, reloads from disk, then parses the chosen .seq into
		/// SEQfile.xml and enables Next. A cancelled dialog returns before anything changes, and
		/// the finally block restores the cursor.
		/// </summary>
		private void SEQPathBrowseButton_Click(object sender, System.EventArgs e)
		{
			try
			{
				string FilePath =GetFileLocEquip("{*.seq}|*.seq", "Find Base .SEQ File");
				WizardControl1.Refresh();
				if (FilePath == "")
					return;
				Cursor = Cursors.WaitCursor;
				SaveSEQFilePath(FilePath);
				DisplayCurrentSEQFilePath();
				// An empty box here means the path could not be stored or read back, so nothing is
				// parsed.
				if (txtCurrentSEQPath.Text == "")
					return;
				WizardControl1.SuspendLayout();
				WriteSEQFile();
				WizardControl1.ResumeLayout();
				WizardControl1.NextButtonEnabled = true;
				DataSetSEQfile1.AcceptChanges();
			}
			catch (Exception)
			{
				MessageBox.Show("Error: SEQPathBrowseButton_Click");
			}
			finally
			{
				Cursor = Cursors.Arrow;
			}
		}

		/// <summary>
		/// Reads any existing SEQfilepath.xml, deletes rows through the view, adds a row holding
		/// FilePath and writes the table back. DisplayCurrentSEQFilePath reads the path from that
		/// file. Clearing the dataset first also empties tbl_SEQ.
		/// </summary>
		private void SaveSEQFilePath(string FilePath)
		{
			try
			{
				DataSetSEQfile1.Clear();
				if (File.Exists(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + @"SEQfilepath.xml"))
				{
					DataSetSEQfile1.tbl_SEQPath.ReadXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + @"SEQfilepath.xml");
					int count = DataViewSEQPath.Count;
					if (count > 0)
					{
						// erase all rows from dataview.
						for (int j = 0, loopTo = count - 1; j <= loopTo; j++)
						{
							DataViewSEQPath.Delete(j);
							DataSetSEQfile1.AcceptChanges();
						}
					}
				}

				//add new row with FilePath Location
				var i = DataViewSEQPath.AddNew();
				i["Path"] = FilePath;
				i.EndEdit();
				// Write .xml with new Path
				DataSetSEQfile1.tbl_SEQPath.WriteXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + @"SEQfilepath.xml");
			}
			catch (Exception)
			{
				MessageBox.Show("Error: SaveSEQFilePath");
			}
		}

		/// <summary>
		/// Parse out the .seq file.
		/// Loads each comma separated line into tbl_SEQ and writes it to SEQfile.xml.
		/// </summary>
		/// <remarks></remarks>
		private void WriteSEQFile()
		{
			// The path is read from the text box, so DisplayCurrentSEQFilePath must have filled it
			// first. Each line becomes one tbl_SEQ row with field i in column i: "A,B,C" fills
			// columns 0 to 2 and leaves the rest unset. A line with more fields than the table has
			// columns throws, and the caller's handler catches it.
			var sr = new StreamReader(txtCurrentSEQPath.Text);
			string strFromFile = sr.ReadLine();
			// Clearing means a new parse replaces rather than extends the previous rows.
			DataSetSEQfile1.tbl_SEQ.Clear();
			string[] arySplit;
			while (strFromFile != null)
			{
				arySplit = strFromFile.Split(',');
				DataRowView NewRow = DataViewSeq.AddNew();
				for (int i = 0, loopTo = arySplit.Length - 1; i <= loopTo; i++)
				{
					NewRow[i] = arySplit[i];
					NewRow.EndEdit();
				}
				strFromFile = sr.ReadLine();
			}

			// DisplayCurrentSEQFilePath reloads this file later.
			DataSetSEQfile1.tbl_SEQ.WriteXml(mdl_GIS_EA_Globals.g_pSetupFilesDirectory + @"SEQfile.xml");
			sr.Close();
		}

		#endregion "SEQ Wizard Methods"

		#region "STD Wizard Methods"

		/// <summary>
		/// Open-file counterpart of NewFileRecEquip: it starts in EQUIPPATH, stores the chosen
		/// folder there and returns an empty string on cancel.
		/// </summary>
		private string GetFileLocEquip(string Filter, string Title)
		{
			OpenFileDialogSEQ.Reset();
			OpenFileDialogSEQ.Filter = Filter;
			OpenFileDialogSEQ.Title = Title;
			OpenFileDialogSEQ.InitialDirectory = My.Settings.Default.EQUIPPATH;
			if (OpenFileDialogSEQ.ShowDialog() == DialogResult.OK)
			{
				string FileLoc = OpenFileDialogSEQ.FileName;
				int j = FileLoc.LastIndexOfAny(new[] { '\\', '/' });
				string FolderLoc = Strings.Left(FileLoc, j);
				My.Settings.Default.EQUIPPATH = FolderLoc;
				My.Settings.Default.Save();
				return OpenFileDialogSEQ.FileName;
			}
			else
			{
				return "";
			}
		}

		/// <summary>
		/// A filled STD table lets the wizard advance at once. Otherwise Next is disabled, the
		/// selection tree is expanded, and FillSubstationTree and FillXYTolerance run.
		/// </summary>
		private void LoadWriteSTDFile()
		{
			if (DataSetSTDfile1.tbl_STD.Rows.Count > 0)
			{
				WizardControl1.NextButtonEnabled = true;
			}
			else
			{
				WizardControl1.NextButtonEnabled = false;
				TreeViewSelectEquip.ExpandAll();
				FillSubstationTree();
				FillXYTolerance();
			}
		}

		/// <summary>
		/// Checks each direct child of the selection tree's first node whose text appears in
		/// LastChosenModelElements. Other nodes keep their state, and deeper levels are not
		/// visited.
		/// </summary>
		private void SetLastChecked()
		{
			foreach (string strLCT in My.Settings.Default.LastChosenModelElements)
			{
				foreach (TreeNode trProjectProperty in TreeViewSelectEquip.Nodes[0].Nodes)
				{
					if (trProjectProperty.Text == strLCT)
					{
						trProjectProperty.Checked = true;
					}
				}
			}
		}
		#endregion "STD Wizard Methods"
	}


}
