/*
 * Edits and exports a mapping setup held in DataSetSetup1, which has one grid and DataView per
 * equipment table (Sub, PC1, PC2, SC1, SC2, Ldr, Rcl, Fuse). ExportTxtSetup writes every setup row
 * to a text file, grouped by the start of each constant name. Each CellClick handler reacts to
 * column 3 by opening frm_SetupHelp as a modal dialog. Afterwards it reads cancel, mLayerName,
 * mFieldName and mIsChecked back from this form, writes them into the clicked row and commits the
 * dataset. Row 0 of each view holds the layer name and must be filled before any other row can be
 * set. Each CellValueChanged handler clears FieldOrConstant when column 2 of its grid is edited.
 */
using System;
using System.Data;
using System.Drawing.Drawing2D;
using System.IO;
using System.Linq;
using System.Web;
using System.Web.Services;
using System.Windows.Forms;

using Microsoft.VisualBasic;

using ESRI.ArcGIS.ADF.CATIDs;
using ESRI.ArcGIS.ArcMapUI;
using ESRI.ArcGIS.Carto;
using ESRI.ArcGIS.Display;
using ESRI.ArcGIS.esriSystem;
using ESRI.ArcGIS.Editor;
using ESRI.ArcGIS.Framework;
using ESRI.ArcGIS.Geodatabase;
using ESRI.ArcGIS.Geometry;
using ESRI.ArcGIS.NetworkAnalysis;

namespace SYBELIA
{
    public partial class frm_GIS_EA_Conversion : System.Windows.Forms.Form
    {
		/// <summary>
		/// Writes a read-only text listing of the whole setup to FilePath: five header lines, then
		/// one line per DataTableSetup row in table order. A group heading line goes before each
		/// run of rows that share a prefix.
		/// </summary>
		private void ExportTxtSetup(string FilePath)
		{

			try
			{
				// ===============================================================
				//Create a text file and export it in ascii that can be
				//copied into a custom engineering setup sheet table

				System.IO.StreamWriter sw = System.IO.File.CreateText(FilePath);

				string FirstLine = "GIS-2-EA Settings File (viewing purposes only)";
				string SecondLine = "";
				// Rows[0] of both tbl_SetupPath and DataTableSetup must exist; on an empty table
				// this throws and the catch below shows the message instead of writing the rest.
				string ThirdLine = "Setup File Location:   " + Convert.ToString(DataSetSetup1.tbl_SetupPath.Rows[0]["Path"]);
				string FourthLine = "Applies to Map Name:   " + Convert.ToString(DataSetSetup1.DataTableSetup.Rows[0]["MapName"]);
				string FifthLine = "";
				//===============================================
				//==============================================
				//figure out how many columns are in the table.  
				int ColumnCt = DataSetSEQfile1.tbl_SEQ.Columns.Count;
				int ColumnMax = ColumnCt - 1;

				// ===============================================================
				//Write the header records to the text file, being the title, the setup file & map applied to
				sw.WriteLine(FirstLine);
				sw.WriteLine(SecondLine);
				sw.WriteLine(ThirdLine);
				sw.WriteLine(FourthLine);
				sw.WriteLine(FifthLine);
				// ===============================================================
				// Takes records from the setup tables  within the current dataset and export them to a .txt file.
				// ===============================================================

				string Prefix = "";
				string StartWord = "";
				// Prefix holds the group word of the previous row, so a heading is written only
				// when the group changes; rows from one group split by another group produce the
				// heading twice.
				foreach (DataRow dr in DataSetSetup1.DataTableSetup.Rows)
				{


					// The group word is the first four characters of Constant, cut to two when it
					// starts with "F" or "Sw" (case-sensitive, binary compare). For example,
					// "Fabcd" gives "Fa", "Swxyz" gives "Sw" and "PCxyz" gives "PCxy".
					// Strings.Left returns the whole string when it is shorter.
					StartWord = Strings.Left(dr["Constant"].ToString(), 4);
					if (Microsoft.VisualBasic.CompilerServices.LikeOperator.LikeString(StartWord, "F*", CompareMethod.Binary) || Microsoft.VisualBasic.CompilerServices.LikeOperator.LikeString(StartWord, "Sw*", CompareMethod.Binary))
					{
						StartWord = Strings.Left(dr["Constant"].ToString(), 2);
					}

					// put a line feed only between various types of setting
					if (!(Microsoft.VisualBasic.CompilerServices.Operators.CompareString(StartWord, Prefix, false) == 0))
					{
						// On the first row Prefix is still empty, so a heading is always written
						// unless Constant itself is empty, which gives an empty group word equal
						// to the empty Prefix.
						sw.WriteLine("");
						sw.WriteLine(StartWord);
					}

					string rec = "";

					//check for the true false indicator, for the OTF
					if (Convert.ToBoolean(dr["FieldOrConstant"]))
					{
						// Both tags are eight characters wide so the constant names line up; a
						// true row with Constant "Fabc" and Value "X" is written as "(True)  Fabc
						// =  X". A DBNull FieldOrConstant makes Convert.ToBoolean throw, which
						// lands in the catch.
						rec = "(True)  ";
					}
					else
					{
						rec = "(False) ";
					}

					rec = rec + dr["Constant"].ToString() + " =  ";
					rec = rec + dr["Value"].ToString();

					// Prefix must be derived by exactly the same rule as StartWord above, or every
					// row would be seen as a new group and get its own heading.
					Prefix = Strings.Left(dr["Constant"].ToString(), 4);
					if (Microsoft.VisualBasic.CompilerServices.LikeOperator.LikeString(Prefix, "F*", CompareMethod.Binary) || Microsoft.VisualBasic.CompilerServices.LikeOperator.LikeString(Prefix, "Sw*", CompareMethod.Binary))
					{
						Prefix = Strings.Left(dr["Constant"].ToString(), 2);
					}

					sw.WriteLine(rec);
				}
				// ===============================================================
				//Close the current text file DataSetSetup
				sw.Close();
			}
			catch (Exception exc)
			{
				// Any failure, such as an unwritable path, is only reported in a message box
				// prefixed with the method name; nothing is returned to the caller.
				MessageBox.Show("ExportTxtSetup " + exc.Message);
			}

		}

		/// <summary>
		/// Shared by every CellClick handler when a field row is clicked while row 0 (the layer
		/// name) is still empty.
		/// </summary>
		private void LayerNameNotSet()
		{

			string tStr = "The Layer Name field must be populated before this button is accesible.";
			string tStr2 = "Fill Layer Name";
			Interaction.MsgBox(tStr, MsgBoxStyle.OkOnly, tStr2);

		}

		//When clicking a table within the setup list datagridview

		private void DataGridSub_CellClick(System.Object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{

				// Only column 3 opens the dialog. The grid's RowIndex is used directly as an index
				// into DataViewSub, so the grid rows must stay in the same order as the view.
				if (e.ColumnIndex == 3)
				{

					frm_SetupHelp frmSetup = new frm_SetupHelp();
					// The dialog gets a reference back to this form. After ShowDialog returns, the
					// handler reads its results from this form's cancel, mLayerName, mFieldName
					// and mIsChecked fields.
					frmSetup.mycallerMapSetupHelp = this;

					int rdex = e.RowIndex;
                    string TableLayerName = "Sub";

                    // Row 0 is the layer row: the dialog is opened in layer mode, and only
                    // mLayerName is used from its result.
                    if (rdex == 0)
                    {
                        frmSetup.IsLayer = true;
						// The help key is the table tag, a dash and the row index; row 0 of this
						// grid gives "Sub-0", and row 11 gives "Sub-11".
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);
						frmSetup.ShowDialog();
						if (cancel)
						{
							return;
						}

						// An empty mLayerName leaves the row unchanged and skips AcceptChanges.
						// The return after this block keeps the layer branch from falling into the
						// field branch.
						if (mLayerName != "")
						{
							//Update the Value box with the field name
							DataViewSub[rdex]["Value"] = mLayerName;
							DataViewSub[rdex]["FieldOrConstant"] = mIsChecked;

							//commit the changes
							DataSetSetup1.AcceptChanges();
						}
						return;

					}
					else
					{

						// Field rows need the layer name from row 0 first, because it is passed to
						// the dialog as LayerName.
						if (DataViewSub[0]["Value"].ToString() != "")
						{
						}
						else
						{

							LayerNameNotSet();
							return;
						}

						//Do Preset string

						string tStr = ParseOutLayerName(DataViewSub[0]["Value"].ToString(), 0);
						// Row 0's Value is passed through ParseOutLayerName with index 0 before
						// being handed to the dialog.
						frmSetup.LayerName = tStr;
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);

						// Only rows 10, 11 and 12 switch the dialog to a special layout; every
						// other row uses the dialog's default field layout.
						switch (rdex)
						{
							case 10:
							{
								frmSetup.TrueFalseLayout = true;
								break;
							}
							case 11:
							{
								frmSetup.WyeDeltaLayout = true;
								break;
							}
							case 12:
							{
								frmSetup.RegCodeLayout = true;
								break;
							}
						}
						frmSetup.ShowDialog();

						// On cancel the method returns before anything is written or committed.
						if (cancel)
						{
							return;
						}

						// AcceptChanges below runs even when mFieldName is empty. It commits
						// pending changes in every table of DataSetSetup1, not just this grid's
						// rows, and marks all rows Unchanged.
						if (mFieldName != "")
						{
							//Update the Value box with the field name
							DataViewSub[rdex]["Value"] = mFieldName;
							DataViewSub[rdex]["FieldOrConstant"] = mIsChecked;
						}

						//commit the changes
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
		/// An edit in column 2 resets FieldOrConstant to false for that row, which is the flag that
		/// ExportTxtSetup prints as "(True)" or "(False)".
		/// </summary>
		private void DataGridViewSub_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{

			
				int rdex = 0;


				if (e.ColumnIndex == 2)
				{
					rdex = e.RowIndex;
					// A RowIndex of -1 (the header row) has no DataView row, so it is skipped.
					if ((rdex == -1))
					{
						return;
					}

					//if checkbox click?
					DataViewSub[rdex]["FieldOrConstant"] = false;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// Same flow as DataGridSub_CellClick, applied to DataViewPC1 and its own row layout.
		/// </summary>
		private void DataGridPC1_CellClick(System.Object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{
				if (e.ColumnIndex == 3)
				{

					frm_SetupHelp frmSetup = new frm_SetupHelp();
					frmSetup.mycallerMapSetupHelp = this;

					int rdex = e.RowIndex;
                    // PC1 and PC2 both use the "PC" tag, so they share help strings such as
                    // "PC-2".
                    string TableLayerName = "PC";

                    if (rdex == 0)
                    {
                        frmSetup.IsLayer = true;
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);
						frmSetup.ShowDialog();

						if (cancel)
						{
							return;
						}

						if (mLayerName != "")
						{
							//Update the Value box with the field name
							DataViewPC1[rdex]["Value"] = mLayerName;
							DataViewPC1[rdex]["FieldOrConstant"] = mIsChecked;

							//commit the changes
							DataSetSetup1.AcceptChanges();
						}
						return;

					}
					else
					{
						if (DataViewPC1[0]["Value"].ToString() != "")
						{
						}
						else
						{

							LayerNameNotSet();
							return;
						}

						//Do Preset string
						string tStr = ParseOutLayerName(DataViewPC1[0]["Value"].ToString(), 0);
						frmSetup.LayerName = tStr;
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);

						// Row 2 gets the section-type layout, rows 6 to 8 the same-as-conductor
						// option, row 13 the load-location layout and row 25 the load-interrupt
						// layout.
						switch (rdex)
						{
							case 2:
							{
								frmSetup.SectionTypeLayout = true;
								break;
							}
							case 6:
							case 7:
							case 8:
							{
								frmSetup.IsSameAsCond = true;
								break;
							}
							case 13:
							{
								frmSetup.LoadLocationLayout = true;
								break;
							}
							case 25:
							{
								frmSetup.LoadInterruptLayout = true;
								break;
							}
						}

						frmSetup.ShowDialog();

						if (cancel)
						{
							return;
						}

						if (mFieldName != "")
						{
							//Update the Value box with the field name
							DataViewPC1[rdex]["Value"] = mFieldName;
							DataViewPC1[rdex]["FieldOrConstant"] = mIsChecked;
						}

						//commit the changes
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
		/// Same column 2 reset as the Sub grid, applied to DataViewPC1.
		/// </summary>
		private void DataGridViewPC1_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{

			
				int rdex = 0;


				if (e.ColumnIndex == 2)
				{
					rdex = e.RowIndex;
					if ((rdex == -1))
					{
						return;
					}

					//if checkbox click?
					DataViewPC1[rdex]["FieldOrConstant"] = false;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// Same as DataGridPC1_CellClick, including the same row switches and help keys, but it
		/// reads and writes DataViewPC2.
		/// </summary>
		private void DataGridPC2_CellClick(System.Object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{

				if (e.ColumnIndex == 3)
				{

					frm_SetupHelp frmSetup = new frm_SetupHelp();
					frmSetup.mycallerMapSetupHelp = this;

					int rdex = e.RowIndex;
                    string TableLayerName = "PC";

                    if (rdex == 0)
                    {
                        frmSetup.IsLayer = true;
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);
						frmSetup.ShowDialog();

						if (cancel)
						{
							return;
						}

						if (mLayerName != "")
						{
							//Update the Value box with the field name
							DataViewPC2[rdex]["Value"] = mLayerName;
							DataViewPC2[rdex]["FieldOrConstant"] = mIsChecked;

							//commit the changes
							DataSetSetup1.AcceptChanges();
						}
						return;

					}
					else
					{
						if (DataViewPC2[0]["Value"].ToString() != "")
						{
						}
						else
						{

							LayerNameNotSet();
							return;
						}

						//Do Preset string
						string tStr = ParseOutLayerName(DataViewPC2[0]["Value"].ToString(), 0);
						frmSetup.LayerName = tStr;
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);

						switch (rdex)
						{
							case 2:
							{
								frmSetup.SectionTypeLayout = true;
								break;
							}
							case 6:
							case 7:
							case 8:
							{
								frmSetup.IsSameAsCond = true;
								break;
							}
							case 13:
							{
								frmSetup.LoadLocationLayout = true;
								break;
							}
							case 25:
							{
								frmSetup.LoadInterruptLayout = true;
								break;
							}
						}

						frmSetup.ShowDialog();

						if (cancel)
						{
							return;
						}

						if (mFieldName != "")
						{
							//Update the Value box with the field name
							DataViewPC2[rdex]["Value"] = mFieldName;
							DataViewPC2[rdex]["FieldOrConstant"] = mIsChecked;
						}

						//commit the changes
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
		/// Column 2 reset for DataViewPC2.
		/// </summary>
		private void DataGridViewPC2_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{

			
				int rdex = 0;


				if (e.ColumnIndex == 2)
				{
					rdex = e.RowIndex;
					if ((rdex == -1))
					{
						return;
					}

					//if checkbox click?
					DataViewPC2[rdex]["FieldOrConstant"] = false;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// Same flow as the PC handlers on DataViewSC1, with the same row switches plus row 3,
		/// which gets the phase-same-as-consumer option.
		/// </summary>
		private void DataGridSC1_CellClick(System.Object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{

				if (e.ColumnIndex == 3)
				{

					frm_SetupHelp frmSetup = new frm_SetupHelp();
					frmSetup.mycallerMapSetupHelp = this;

					int rdex = e.RowIndex;
                    // SC1 and SC2 share the "SC" tag and therefore the same help strings.
                    string TableLayerName = "SC";

                    if (rdex == 0)
                    {
                        frmSetup.IsLayer = true;
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);
						frmSetup.ShowDialog();

						if (cancel)
						{
							return;
						}

						if (mLayerName != "")
						{
							//Update the Value box with the field name
							DataViewSC1[rdex]["Value"] = mLayerName;
							DataViewSC1[rdex]["FieldOrConstant"] = mIsChecked;

							//commit the changes
							DataSetSetup1.AcceptChanges();
						}
						return;

					}
					else
					{
						if (DataViewSC1[0]["Value"].ToString() != "")
						{
						}
						else
						{

							LayerNameNotSet();
							return;
						}

						//Do Preset string

						string tStr = ParseOutLayerName(DataViewSC1[0]["Value"].ToString(), 0);
						frmSetup.LayerName = tStr;
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);

						switch (rdex)
						{
							case 2:
							{
								frmSetup.SectionTypeLayout = true;
								break;
							}
							case 3:
							{
								frmSetup.PhaseSameAsConsumer = true;
								break;
							}
							case 6:
							case 7:
							case 8:
							{
								frmSetup.IsSameAsCond = true;
								break;
							}
							case 13:
							{
								frmSetup.LoadLocationLayout = true;
								break;
							}
							case 25:
							{
								frmSetup.LoadInterruptLayout = true;
								break;
							}
						}

						frmSetup.ShowDialog();

						if (cancel)
						{
							return;
						}

						if (mFieldName != "")
						{
							//Update the Value box with the field name
							DataViewSC1[rdex]["Value"] = mFieldName;
							DataViewSC1[rdex]["FieldOrConstant"] = mIsChecked;
						}

						//commit the changes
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
		/// Column 2 reset for DataViewSC1.
		/// </summary>
		private void DataGridViewSC1_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{

			
				int rdex = 0;


				if (e.ColumnIndex == 2)
				{
					rdex = e.RowIndex;
					if ((rdex == -1))
					{
						return;
					}

					//if checkbox click?
					DataViewSC1[rdex]["FieldOrConstant"] = false;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// Same as DataGridSC1_CellClick, but it reads and writes DataViewSC2.
		/// </summary>
		private void DataGridSC2_CellClick(System.Object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{

				if (e.ColumnIndex == 3)
				{

					frm_SetupHelp frmSetup = new frm_SetupHelp();
					frmSetup.mycallerMapSetupHelp = this;

					int rdex = e.RowIndex;
                    string TableLayerName = "SC";

                    if (rdex == 0)
                    {
                        frmSetup.IsLayer = true;
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);
						frmSetup.ShowDialog();

						if (cancel)
						{
							return;
						}

						if (mLayerName != "")
						{
							//Update the Value box with the field name
							DataViewSC2[rdex]["Value"] = mLayerName;
							DataViewSC2[rdex]["FieldOrConstant"] = mIsChecked;

							//commit the changes
							DataSetSetup1.AcceptChanges();
						}
						return;

					}
					else
					{
						if (DataViewSC2[0]["Value"].ToString() != "")
						{
						}
						else
						{

							LayerNameNotSet();
							return;
						}

						//Do Preset string
						string tStr = ParseOutLayerName(DataViewSC2[0]["Value"].ToString(), 0);
						frmSetup.LayerName = tStr;
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);

						switch (rdex)
						{
							case 2:
							{
								frmSetup.SectionTypeLayout = true;
								break;
							}
							case 3:
							{
								frmSetup.PhaseSameAsConsumer = true;
								break;
							}
							case 6:
							case 7:
							case 8:
							{
								frmSetup.IsSameAsCond = true;
								break;
							}
							case 13:
							{
								frmSetup.LoadLocationLayout = true;
								break;
							}
							case 25:
							{
								frmSetup.LoadInterruptLayout = true;
								break;
							}
						}

						frmSetup.ShowDialog();

						if (cancel)
						{
							return;
						}

						if (mFieldName != "")
						{
							//Update the Value box with the field name
							DataViewSC2[rdex]["Value"] = mFieldName;
							DataViewSC2[rdex]["FieldOrConstant"] = mIsChecked;
						}

						//commit the changes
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
		/// Column 2 reset for DataViewSC2.
		/// </summary>
		private void DataGridViewSC2_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{

			
				int rdex = 0;


				if (e.ColumnIndex == 2)
				{
					rdex = e.RowIndex;
					if ((rdex == -1))
					{
						return;
					}

					//if checkbox click?
					DataViewSC2[rdex]["FieldOrConstant"] = false;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// Same flow on DataViewLdr with help keys "Ldr-n"; its special rows sit one index lower
		/// than in the SC grids.
		/// </summary>
		private void DataGridLdr_CellClick(System.Object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{

				if (e.ColumnIndex == 3)
				{

					frm_SetupHelp frmSetup = new frm_SetupHelp();
					frmSetup.mycallerMapSetupHelp = this;

					int rdex = e.RowIndex;
                    string TableLayerName = "Ldr";

                    if (rdex == 0)
                    {
                        frmSetup.IsLayer = true;
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);
						frmSetup.ShowDialog();

						if (cancel)
						{
							return;
						}

						if (mLayerName != "")
						{
							//Update the Value box with the field name
							DataViewLdr[rdex]["Value"] = mLayerName;
							DataViewLdr[rdex]["FieldOrConstant"] = mIsChecked;

							//commit the changes
							DataSetSetup1.AcceptChanges();
						}
						return;

					}
					else
					{
						if (DataViewLdr[0]["Value"].ToString() != "")
						{
						}
						else
						{

							LayerNameNotSet();
							return;
						}

						//Do Preset string

						string tStr = ParseOutLayerName(DataViewLdr[0]["Value"].ToString(), 0);
						frmSetup.LayerName = tStr;
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);

						// Row 2 gets phase-same-as-consumer, rows 5 to 7 same-as-conductor, row 12
						// load-location and row 24 load-interrupt.
						switch (rdex)
						{
							case 2:
							{
								frmSetup.PhaseSameAsConsumer = true;
								break;
							}
							case 5:
							case 6:
							case 7:
							{
								frmSetup.IsSameAsCond = true;
								break;
							}
							case 12:
							{
								frmSetup.LoadLocationLayout = true;
								break;
							}
							case 24:
							{
								frmSetup.LoadInterruptLayout = true;
								break;
							}
						}

						frmSetup.ShowDialog();

						if (cancel)
						{
							return;
						}

						if (mFieldName != "")
						{
							//Update the Value box with the field name
							DataViewLdr[rdex]["Value"] = mFieldName;
							DataViewLdr[rdex]["FieldOrConstant"] = mIsChecked;
						}

						//commit the changes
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
		/// Column 2 reset for DataViewLdr.
		/// </summary>
		private void DataGridViewLdr_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{

			
				int rdex = 0;


				if (e.ColumnIndex == 2)
				{
					rdex = e.RowIndex;
					if ((rdex == -1))
					{
						return;
					}

					//if checkbox click?
					DataViewLdr[rdex]["FieldOrConstant"] = false;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// Same flow on DataViewRcl with help keys "Rcl-n".
		/// </summary>
		private void DataGridRcl_CellClick(System.Object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{

				if (e.ColumnIndex == 3)
				{

					frm_SetupHelp frmSetup = new frm_SetupHelp();
					frmSetup.mycallerMapSetupHelp = this;

					int rdex = e.RowIndex;
                    string TableLayerName = "Rcl";

                    if (rdex == 0)
                    {
                        frmSetup.IsLayer = true;
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);
						frmSetup.ShowDialog();

						if (cancel)
						{
							return;
						}

						if (mLayerName != "")
						{
							//Update the Value box with the field name
							DataViewRcl[rdex]["Value"] = mLayerName;
							DataViewRcl[rdex]["FieldOrConstant"] = mIsChecked;

							//commit the changes
							DataSetSetup1.AcceptChanges();
						}
						return;

					}
					else
					{

						if (DataViewRcl[0]["Value"].ToString() != "")
						{
						}
						else
						{

							LayerNameNotSet();
							return;
						}

						//Do Preset string

						string tStr = ParseOutLayerName(DataViewRcl[0]["Value"].ToString(), 0);
						frmSetup.LayerName = tStr;
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);


						// Row 1 gets the LCP field layout, row 2 phase options, and rows 7 to 12
						// the true/false layout.
						switch(rdex)
						{
							case 1:
							{
								frmSetup.LCPFieldLayout = true;
								break;
							}
							case 2:
							{
								frmSetup.PhaseOptionsLayout = true;
								break;
							}
							case 7:
							case 8:
							case 9:
							case 10:
							case 11:
							case 12:
							{
								frmSetup.TrueFalseLayout = true;
								break;
							}

						}

						frmSetup.ShowDialog();

						if (cancel)
						{
							return;
						}

						if (mFieldName != "")
						{
							//Update the Value box with the field name
							DataViewRcl[rdex]["Value"] = mFieldName;
							DataViewRcl[rdex]["FieldOrConstant"] = mIsChecked;
						}

						//commit the changes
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
		/// Column 2 reset for DataViewRcl.
		/// </summary>
		private void DataGridViewRcl_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{

			
				int rdex = 0;


				if (e.ColumnIndex == 2)
				{
					rdex = e.RowIndex;
					if ((rdex == -1))
					{
						return;
					}

					//if checkbox click?
					DataViewRcl[rdex]["FieldOrConstant"] = false;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// Same flow on DataViewFuse, with the same row switches as the Rcl grid.
		/// </summary>
		private void DataGridFuse_CellClick(System.Object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{

				if (e.ColumnIndex == 3)
				{

					frm_SetupHelp frmSetup = new frm_SetupHelp();
					frmSetup.mycallerMapSetupHelp = this;

					int rdex = e.RowIndex;
                    // The tag is "F", so help keys are "F-0", "F-1" and so on.
                    string TableLayerName = "F";

                    if (rdex == 0)
                    {
                        frmSetup.IsLayer = true;
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);
						frmSetup.ShowDialog();

						if (cancel)
						{
							return;
						}

						if (mLayerName != "")
						{
							//Update the Value box with the field name
							DataViewFuse[rdex]["Value"] = mLayerName;
							DataViewFuse[rdex]["FieldOrConstant"] = mIsChecked;

							//commit the changes
							DataSetSetup1.AcceptChanges();
						}
						return;

					}
					else
					{

						if (DataViewFuse[0]["Value"].ToString() != "")
						{
						}
						else
						{

							LayerNameNotSet();
							return;
						}

						//Do Preset string


						string tStr = ParseOutLayerName(DataViewFuse[0]["Value"].ToString(), 0);
						frmSetup.LayerName = tStr;
						frmSetup.FieldDescription = GetHelpString(TableLayerName + "-" + rdex);


						switch(rdex)
						{
							case 1:
							{
								frmSetup.LCPFieldLayout = true;
								break;
							}
							case 2:
							{
								frmSetup.PhaseOptionsLayout = true;
								break;
							}
							case 7:
							case 8:
							case 9:
							case 10:
							case 11:
							case 12:
							{
								frmSetup.TrueFalseLayout = true;
								break;
							}

						}

						frmSetup.ShowDialog();

						if (cancel)
						{
							return;
						}

						if (mFieldName != "")
						{
							//Update the Value box with the field name
							DataViewFuse[rdex]["Value"] = mFieldName;
							DataViewFuse[rdex]["FieldOrConstant"] = mIsChecked;
						}

						//commit the changes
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
		/// Column 2 reset for DataViewFuse.
		/// </summary>
		private void DataGridViewFuse_CellValueChanged(object sender, System.Windows.Forms.DataGridViewCellEventArgs e)
		{

			try
			{

			
				int rdex = 0;

				if (e.ColumnIndex == 2)
				{
					rdex = e.RowIndex;
					if ((rdex == -1))
					{
						return;
					}

					//if checkbox click?
					DataViewFuse[rdex]["FieldOrConstant"] = false;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

	}
}
