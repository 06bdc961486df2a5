/*
 * Reads a flat table of map elements, gives each element a new Guid and a parent Guid, then writes
 * the elements into holder tables on SQL Server and later moves them into the live tables for a
 * set of substations. TranslateDataToProcessElementsDatatset builds the element dataset and
 * publishes it through ProcessedElementsDataset. Each Process*Elements method then takes the rows
 * of one ID prefix from that dataset, sends them to a stored procedure as a table-valued parameter
 * and, when asked, also sends every element's flattened list of descendants. TransferInNewModel
 * replaces the live rows with the holder rows, per substation, and rebuilds per-phase consumer
 * counts for sectionalizing devices. All commands share one SqlConnection, and the reused typed
 * datasets and GuidStack are shared between calls. Delete and query texts are extended by
 * appending Where clauses to their stored text, so the text a command runs depends on earlier
 * calls.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using System.Data;
using System.Data.SqlClient;
using System.Collections.Generic;
using System.Text.RegularExpressions;
using Microsoft.VisualBasic;
namespace SYBELIA
{
	public class cmp_pyxis_model_update : System.ComponentModel.Component
	{
		private SqlCommand sqlSelectCommand1;
		private SqlCommand sqlInsertCommand1;
		private SqlCommand sqlUpdateCommand1;
		private SqlCommand sqlDeleteCommand1;
		/// <summary>
		/// Adapter whose InsertCommand writes tbl_X_Y_Data rows into tbl_X_Y_Data_temp_holder when
		/// AddConsumerXYData calls Update.
		/// </summary>
		private SqlDataAdapter SqlDap_X_Y_Data;
		/// <summary>
		/// Mapped to tbl_system_model_elements_temp_holder through sqlCommand1 to sqlCommand4.
		/// </summary>
		private SqlDataAdapter SqlDapSystemModelElements;
		private SqlCommand sqlCommand1;
		private SqlCommand sqlCommand2;
		private SqlCommand sqlCommand3;
		private SqlCommand sqlCommand4;
		/// <summary>
		/// Mapped to tbl_element_children_per_element_temp_holder through sqlCommand5 to
		/// sqlCommand8.
		/// </summary>
		private SqlDataAdapter SqlDapElementChildren;
		private SqlCommand sqlCommand5;
		private SqlCommand sqlCommand6;
		private SqlCommand sqlCommand7;
		private SqlCommand sqlCommand8;
		/// <summary>
		/// Reused buffers. Each Add* method clears its buffer before filling it, so rows from the
		/// previous element kind are not sent again.
		/// </summary>
		private Ds_system_model_elements ds_system_model_elements1;
		private Ds_element_children ds_element_children1;
		private Ds_X_Y_data ds_X_Y_data1;
		/// <summary>
		/// The one connection used by every command here. The methods open it and close it around
		/// their own database work, so callers must not leave it open.
		/// </summary>
		internal SqlConnection SqlCon1;
		/// <summary>
		/// The delete commands start as whole-table deletes. Callers narrow them by appending a
		/// Where clause to CommandText, and the appended clause stays on the command after the
		/// call.
		/// </summary>
		private SqlCommand SqlComDeleteXYDataTempholder;
		private SqlCommand SqlComDeleteSystemModelElementTempHolder;
		private SqlCommand SqlComDeleteElementChildrenTempHolder;
		private SqlCommand SqlComDeleteSystemModelElements;
		private SqlCommand SqlComDeleteXYData;
		private SqlCommand SqlComDeleteElementChildren;
		/// <summary>
		/// Commands whose SQL text comes from the resource file. They copy holder rows into the
		/// live tables after a Where clause is appended.
		/// </summary>
		private SqlCommand SqlComCopyOverXYData;
		private SqlCommand SqlComCopyOverElementChildren;
		private SqlCommand SqlComCopyOverSystemModelElements;
		private SqlCommand sqlComGetValidSectDevices;
		/// <summary>
		/// Has five positional parameters: device Guid, model type, phase, count and substation.
		/// InsertConsumerCountsToTemp sets them by index in that order.
		/// </summary>
		private SqlCommand sqlComInsertConsumerCountPerDevicePerPhaseToTemp;
		private SqlCommand sqlComGetSectDeviceIDs;
		private SqlCommand sqlComDeleteConsumerCountPerSectDevPerPhaseTemp;
		private SqlCommand sqlComDeleteConsumerCountPerSectDevPerPhase;
		private SqlCommand sqlComCopyOverConsumerCountsPerSectDevPerPhase;
		private SqlCommand SqlComGetConsumerCounts;
		/// <summary>
		/// Stored procedures that take one structured parameter, set by index 0 to a whole
		/// DataTable, so a batch goes in one round trip.
		/// </summary>
		private SqlCommand SqlComInsertChildren;
		private SqlCommand SqlComInsertSystemModelElements;

		/// <summary>
		/// Each status starts as Unknown. The matching Process method sets it to Successfull or
		/// Failed before it notifies the form.
		/// </summary>
		public UpdateCompleteState ProcessSubstationStatus = UpdateCompleteState.Unknown;
		public UpdateCompleteState ProcessReclosersStatus = UpdateCompleteState.Unknown;
		public UpdateCompleteState ProcessFuseStatus = UpdateCompleteState.Unknown;
		public UpdateCompleteState ProcessSectionalizerStatus = UpdateCompleteState.Unknown;
		public UpdateCompleteState ProcessOverCurrentDeviceStatus = UpdateCompleteState.Unknown;
		public UpdateCompleteState ProcessSwitchStatus = UpdateCompleteState.Unknown;
		public UpdateCompleteState ProcessTransformerStatus = UpdateCompleteState.Unknown;
		public UpdateCompleteState ProcessPrimaryLine1Status = UpdateCompleteState.Unknown;
		public UpdateCompleteState ProcessPrimaryLine2Status = UpdateCompleteState.Unknown;
		public UpdateCompleteState ProcessSecondaryLine1Status = UpdateCompleteState.Unknown;
		public UpdateCompleteState ProcessSecondaryLine2Status = UpdateCompleteState.Unknown;
		public UpdateCompleteState ProcessLeaderStatus = UpdateCompleteState.Unknown;
		public UpdateCompleteState ProcessRegulatorStatus = UpdateCompleteState.Unknown;
		public UpdateCompleteState ProcessCapacitorStatus = UpdateCompleteState.Unknown;
		public UpdateCompleteState ProcessConsumerStatus = UpdateCompleteState.Unknown;
		/// <summary>
		/// Filled by LoadStack and emptied by AddChildrenToDatabase. It must be empty between
		/// calls, otherwise leftover Guids would be written as children of the next device.
		/// </summary>
		public Stack<Guid> GuidStack = new Stack<Guid>();
		private System.ComponentModel.IContainer components = null;
		
		/// <summary>
		/// InitializeComponent must run first because it creates SqlCon1. The connection string
		/// given here then replaces the one set in the designer code.
		/// </summary>
		public cmp_pyxis_model_update(string _SqlConnectionstring)
		{
			InitializeComponent();
			SqlCon1.ConnectionString = _SqlConnectionstring;
		}
		
		public cmp_pyxis_model_update()
		{
			InitializeComponent();
		}
		
		/// <summary>
		/// Registers the component with the container, so it is disposed together with the
		/// container.
		/// </summary>
		public cmp_pyxis_model_update(System.ComponentModel.IContainer container)
		{
			container.Add(this);
			InitializeComponent();
		}

		/// <summary>
		/// The form that receives completion callbacks. Every Process method and
		/// TranslateDataToProcessElementsDatatset use it after their work, so it must be set before
		/// any of them is called.
		/// </summary>
		private frm_GIS_EA_Conversion _mycaller;
		public frm_GIS_EA_Conversion Mycaller
		{
			get
			{
				return _mycaller;
			}
			set
			{
				_mycaller = value;
			}
		}

		/// <summary>
		/// Output of TranslateDataToProcessElementsDatatset. It is null if that method failed, and
		/// the Process methods take it as their _ds argument.
		/// </summary>
		private Ds_Process_Elements _processedElementsDataset;
		public Ds_Process_Elements ProcessedElementsDataset
		{
			get
			{
				return _processedElementsDataset;
			}
			set
			{
				_processedElementsDataset = value;
			}
		}

		/// <summary>
		/// Model elements of this kind are always inserted. Their descendant lists are inserted
		/// only when _seclist contains "Substation". Any exception is shown and recorded as Failed
		/// rather than rethrown. The form is notified on both paths, and BeginInvoke only queues
		/// UpdateSubsComplete on the form's thread without waiting for it.
		/// </summary>
		public void ProcessSubstationElements(Ds_Process_Elements _ds, List<string> _seclist)
		{
			try
			{
				AddModelElements(ModelType.Substation, _ds);
				if (_seclist.Contains("Substation"))
				{
					AddChildElementData(ModelType.Substation, _ds);
				}
				ProcessSubstationStatus = UpdateCompleteState.Successfull;
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				ProcessSubstationStatus = UpdateCompleteState.Failed;
			}
			
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.UpdateSubsComplete));
		}

		/// <summary>
		/// Same pattern as ProcessSubstationElements, with the key "Recloser".
		/// </summary>
		public void ProcessRecloserElements(Ds_Process_Elements _ds, List<string> _seclist)
		{
			try
			{
				AddModelElements(ModelType.Recloser, _ds);
				if (_seclist.Contains("Recloser"))
				{
					AddChildElementData(ModelType.Recloser, _ds);
				}
				ProcessReclosersStatus = UpdateCompleteState.Successfull;
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				ProcessReclosersStatus = UpdateCompleteState.Failed;
			}
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.UpdateReclosersComplete));
		}

		/// <summary>
		/// Same pattern, with the key "Fuse". The 'F*' filter used underneath takes every ID that
		/// begins with F.
		/// </summary>
		public void ProcessFuseElements(Ds_Process_Elements _ds, List<string> _seclist)
		{
			try
			{
				AddModelElements(ModelType.Fuse, _ds);
				if (_seclist.Contains("Fuse"))
				{
					AddChildElementData(ModelType.Fuse, _ds);
				}
				ProcessFuseStatus = UpdateCompleteState.Successfull;
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				ProcessFuseStatus = UpdateCompleteState.Failed;
			}
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.UpdateFusesComplete));
		}

		/// <summary>
		/// Same pattern, with the key "Sectionalizer".
		/// </summary>
		public void ProcessSectionalizerElements(Ds_Process_Elements _ds, List<string> _seclist)
		{
			try
			{
				AddModelElements(ModelType.Sectionalizer, _ds);
				if (_seclist.Contains("Sectionalizer"))
				{
					AddChildElementData(ModelType.Sectionalizer, _ds);
				}
				ProcessSectionalizerStatus = UpdateCompleteState.Successfull;
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				ProcessSectionalizerStatus = UpdateCompleteState.Failed;
			}
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.UpdateSectionalizersComplete));
		}

		/// <summary>
		/// Same pattern, with the key "OverCurrentDevice".
		/// </summary>
		public void ProcessOverCurrentDeviceElements(Ds_Process_Elements _ds, List<string> _seclist)
		{
			try
			{
				AddModelElements(ModelType.OverCurrentDevice, _ds);
				if (_seclist.Contains("OverCurrentDevice"))
				{
					AddChildElementData(ModelType.OverCurrentDevice, _ds);
				}
				ProcessOverCurrentDeviceStatus = UpdateCompleteState.Successfull;
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				ProcessOverCurrentDeviceStatus = UpdateCompleteState.Failed;
			}
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.UpdateOverCurrentDevicesComplete));
		}

		/// <summary>
		/// Same pattern, with the key "Switch".
		/// </summary>
		public void ProcessSwitchElements(Ds_Process_Elements _ds, List<string> _seclist)
		{
			try
			{
				AddModelElements(ModelType.Switch, _ds);
				if (_seclist.Contains("Switch"))
				{
					AddChildElementData(ModelType.Switch, _ds);
				}
				ProcessSwitchStatus = UpdateCompleteState.Successfull;
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				ProcessSwitchStatus = UpdateCompleteState.Failed;
			}
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.UpdateSwitchesComplete));
		}

		/// <summary>
		/// Same pattern, with the key "Transformer".
		/// </summary>
		public void ProcessTransformerElements(Ds_Process_Elements _ds, List<string> _seclist)
		{
			try
			{
				AddModelElements(ModelType.Transformer, _ds);
				if (_seclist.Contains("Transformer"))
				{
					AddChildElementData(ModelType.Transformer, _ds);
				}
				ProcessTransformerStatus = UpdateCompleteState.Successfull;
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				ProcessTransformerStatus = UpdateCompleteState.Failed;
			}
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.UpdateTransformersComplete));
		}

		/// <summary>
		/// Unlike most kinds, descendant lists are inserted without checking _seclist. The same is
		/// true for PrimaryLine2.
		/// </summary>
		public void ProcessPrimaryLine1Elements(Ds_Process_Elements _ds, List<string> _seclist)
		{
			try
			{
				AddModelElements(ModelType.PrimaryLine1, _ds);
				AddChildElementData(ModelType.PrimaryLine1, _ds);
				ProcessPrimaryLine1Status = UpdateCompleteState.Successfull;
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				ProcessPrimaryLine1Status = UpdateCompleteState.Failed;
			}
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.UpdatePrimaryLine1Complete));
		}

		public void ProcessPrimaryLine2Elements(Ds_Process_Elements _ds, List<string> _seclist)
		{
			try
			{
				AddModelElements(ModelType.PrimaryLine2, _ds);
				AddChildElementData(ModelType.PrimaryLine2, _ds);
				ProcessPrimaryLine2Status = UpdateCompleteState.Successfull;
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				ProcessPrimaryLine2Status = UpdateCompleteState.Failed;
			}
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.UpdatePrimaryLine2Complete));
		}

		/// <summary>
		/// Both secondary line methods check the same key, "SecondaryLine", so one list entry turns
		/// on descendants for SC1 and SC2 together.
		/// </summary>
		public void ProcessSecondaryLine1Elements(Ds_Process_Elements _ds, List<string> _seclist)
		{
			try
			{
				AddModelElements(ModelType.SecondaryLine1, _ds);
				if (_seclist.Contains("SecondaryLine"))
				{
					AddChildElementData(ModelType.SecondaryLine1, _ds);
				}
				ProcessSecondaryLine1Status = UpdateCompleteState.Successfull;
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				ProcessSecondaryLine1Status = UpdateCompleteState.Failed;
			}
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.UpdateSecondaryLine1Complete));
		}

		public void ProcessSecondaryLine2Elements(Ds_Process_Elements _ds, List<string> _seclist)
		{
			try
			{
				AddModelElements(ModelType.SecondaryLine2, _ds);
				if (_seclist.Contains("SecondaryLine"))
				{
					AddChildElementData(ModelType.SecondaryLine2, _ds);
				}
				ProcessSecondaryLine2Status = UpdateCompleteState.Successfull;
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				ProcessSecondaryLine2Status = UpdateCompleteState.Failed;
			}
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.UpdateSecondaryLine2Complete));
		}

		/// <summary>
		/// The key is "SecondaryLeader", the same string that AddModelElements stores as this
		/// kind's modelType.
		/// </summary>
		public void ProcessLeaderElements(Ds_Process_Elements _ds, List<string> _seclist)
		{
			try
			{
				AddModelElements(ModelType.Leader, _ds);
				if (_seclist.Contains("SecondaryLeader"))
				{
					AddChildElementData(ModelType.Leader, _ds);
				}
				ProcessLeaderStatus = UpdateCompleteState.Successfull;
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				ProcessLeaderStatus = UpdateCompleteState.Failed;
			}
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.UpdateLeadersComplete));
		}

		public void ProcessRegulatorElements(Ds_Process_Elements _ds, List<string> _seclist)
		{
			try
			{
				AddModelElements(ModelType.Regulator, _ds);
				if (_seclist.Contains("Regulator"))
				{
					AddChildElementData(ModelType.Regulator, _ds);
				}
				ProcessRegulatorStatus = UpdateCompleteState.Successfull;
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				ProcessRegulatorStatus = UpdateCompleteState.Failed;
			}
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.UpdateRegulatorsComplete));
		}

		public void ProcessCapacitorElements(Ds_Process_Elements _ds, List<string> _seclist)
		{
			try
			{
				AddModelElements(ModelType.Capacitor, _ds);
				if (_seclist.Contains("Capacitor"))
				{
					AddChildElementData(ModelType.Capacitor, _ds);
				}
				ProcessCapacitorStatus = UpdateCompleteState.Successfull;
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				ProcessCapacitorStatus = UpdateCompleteState.Failed;
			}
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.UpdateCapacitorsComplete));
		}

		/// <summary>
		/// Consumers get no descendant list. Instead their coordinates are also written to the XY
		/// holder table through AddConsumerXYData.
		/// </summary>
		public void ProcessConsumerElements(Ds_Process_Elements _ds, List<string> _seclist)
		{
			try
			{
				AddModelElements(ModelType.Consumer, _ds);
				AddConsumerXYData(_ds);
				ProcessConsumerStatus = UpdateCompleteState.Successfull;
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				ProcessConsumerStatus = UpdateCompleteState.Failed;
			}
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.UpdateConsumersComplete));
		}

		public void TranslateDataToProcessElementsDatatset(DataTable _dt)
		{
			Ds_Process_Elements dsReturnDataset = new Ds_Process_Elements();
			Dictionary<string, Guid> dictElementNameToGuid = new Dictionary<string, Guid>();
			try
			{
				//Create Primary Data table.
				foreach (DataRow dr in _dt.Rows)
				{
					// The & operator is non-short-circuit, so both null checks always run. The
					// result is the same as with &&.
					if (!(Information.IsDBNull(dr["A1"])) & !(Information.IsDBNull(dr["A4"])))
					{
						DataRow drNew = dsReturnDataset.tbl_element_data.NewRow();
						drNew["ElementID"] = dr["A1"].ToString();
						// DBNull.ToString() gives an empty string, so a null type, phase or
						// substation is stored as "" rather than DBNull.
						drNew["ElementTypeID"] = dr["A2"].ToString();
						drNew["ElementPhase"] = dr["A3"].ToString();
						drNew["ParentElementID"] = dr["A4"].ToString();
						drNew["X_Coord"] = Convert.ToDouble(dr["A6"].ToString());
						drNew["Y_Coord"] = Convert.ToDouble(dr["A7"].ToString());
						drNew["Lat"] = Convert.ToDouble(dr["Lat"].ToString());
						drNew["Long"] = Convert.ToDouble(dr["Long"].ToString());
						drNew["SubstationID"] = dr["X11"].ToString();
						// Each run generates fresh Guids. The same element therefore gets a new ID
						// in every import.
						Guid g = Guid.NewGuid();
						drNew["ElementGuid"] = g;
						
						dsReturnDataset.tbl_element_data.Rows.Add(drNew);
						// Maps the element name to its Guid so that the second pass can resolve
						// parents by name. Dictionary.Add throws on a repeated name.
						dictElementNameToGuid.Add(drNew["ElementID"].ToString(), g);
					}
				}
				
				// Parents are resolved only after every row exists, so a child may come before its
				// parent in the input. For example, "Rcl7" with parent "Sub1" gets Sub1's Guid
				// wherever Sub1 appears.
				foreach (DataRow dr in dsReturnDataset.tbl_element_data.Rows)
				{
					if (!(Information.IsDBNull(dr["ParentElementID"])))
					{
						string ele = dr["ParentElementID"].ToString();
						// A "ROOT" parent leaves ParentElementGuid unset. Such rows are the tops
						// of the tree.
						if (!(dr["ParentElementID"].ToString() == "ROOT"))
						{
							dr["ParentElementGuid"] = dictElementNameToGuid[dr["ParentElementID"].ToString()];
						}
					}
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
				dsReturnDataset = null;
			}
			// The result (null after a failure) is published and the form is notified on its own
			// thread through BeginInvoke.
			ProcessedElementsDataset = dsReturnDataset;
			Mycaller.BeginInvoke(new MethodInvoker(Mycaller.TranslateDatasetComplete));
		}

		/// <summary>
		/// Selects one element kind by its ID prefix and passes those rows, together with the full
		/// dataset, to AddChildrenToDatabase. The full dataset is needed because descendants can be
		/// of any kind. ModelType.Consumer has no case, so nothing is done for it. Errors are
		/// rethrown with the method name added and the original kept as the inner exception.
		/// </summary>
		private void AddChildElementData(ModelType _mt, Ds_Process_Elements _ds)
		{
			try
			{
				DataView dv = new DataView(_ds.tbl_element_data);
				switch (_mt)
				{
					case ModelType.Substation:
						// In a DataView RowFilter, LIKE with a trailing * matches any ID that
						// begins with the text before it.
						dv.RowFilter = "ElementID LIKE 'Sub*'";
						AddChildrenToDatabase(dv.ToTable(), _ds);
						break;
					case ModelType.Recloser:
						dv.RowFilter = "ElementID LIKE 'Rcl*'";
						AddChildrenToDatabase(dv.ToTable(), _ds);
						break;
					case ModelType.Fuse:
						dv.RowFilter = "ElementID LIKE 'F*'";
						AddChildrenToDatabase(dv.ToTable(), _ds);
						break;
					case ModelType.Sectionalizer:
						dv.RowFilter = "ElementID LIKE 'SEC*'";
						AddChildrenToDatabase(dv.ToTable(), _ds);
						break;
					case ModelType.OverCurrentDevice:
						dv.RowFilter = "ElementID LIKE 'OCD*'";
						AddChildrenToDatabase(dv.ToTable(), _ds);
						break;
					case ModelType.Switch:
						dv.RowFilter = "ElementID LIKE 'Sw*'";
						AddChildrenToDatabase(dv.ToTable(), _ds);
						break;
					case ModelType.Transformer:
						dv.RowFilter = "ElementID LIKE 'Xfmr*'";
						AddChildrenToDatabase(dv.ToTable(), _ds);
						break;
					case ModelType.PrimaryLine1:
						dv.RowFilter = "ElementID LIKE 'PC1*'";
						AddChildrenToDatabase(dv.ToTable(), _ds);
						break;
					case ModelType.PrimaryLine2:
						dv.RowFilter = "ElementID LIKE 'PC2*'";
						AddChildrenToDatabase(dv.ToTable(), _ds);
						break;
					case ModelType.SecondaryLine1:
						dv.RowFilter = "ElementID LIKE 'SC1*'";
						AddChildrenToDatabase(dv.ToTable(), _ds);
						break;
					case ModelType.SecondaryLine2:
						dv.RowFilter = "ElementID LIKE 'SC2*'";
						AddChildrenToDatabase(dv.ToTable(), _ds);
						break;
					case ModelType.Leader:
						dv.RowFilter = "ElementID LIKE 'Ldr*'";
						AddChildrenToDatabase(dv.ToTable(), _ds);
						break;
					case ModelType.Regulator:
						dv.RowFilter = "ElementID LIKE 'Reg*'";
						AddChildrenToDatabase(dv.ToTable(), _ds);
						break;
					case ModelType.Capacitor:
						dv.RowFilter = "ElementID LIKE 'Cap*'";
						AddChildrenToDatabase(dv.ToTable(), _ds);
						break;
				}
			}
			catch (Exception ex)
			{
				throw new Exception(ex.Message + " Method Add Child Element Data", ex);
			}
		}

		/// <summary>
		/// First builds a map from every ElementID in the whole dataset to its direct children.
		/// Then, for each row of the selected kind, LoadStack collects all its descendants and each
		/// one becomes a (deviceID, childID, SubstationID) row. The rows are sent in one call to
		/// the InsertElementChildren procedure. The row's own substation is used for all its
		/// children.
		/// </summary>
		private void AddChildrenToDatabase(DataTable _dt, Ds_Process_Elements _ds)
		{
			try
			{
				ds_element_children1.Clear();
				// The capacity only sizes the dictionary. The dictionary gets one entry per row of
				// the full table, whatever the capacity.
				Dictionary<string, List<ElementInfo>> _d = new Dictionary<string, List<ElementInfo>>(Math.Max(_dt.Rows.Count - 1, 0));
				DataView dv = new DataView(_ds.tbl_element_data);
				foreach (DataRow dr in _ds.tbl_element_data.Rows)
				{
					dv.Sort = "ParentElementID";
					// FindRows on a view sorted by ParentElementID returns the rows whose parent
					// is this element, which are its direct children. A leaf gets an empty list.
					DataRowView[] drvs = dv.FindRows(dr["ElementID"].ToString());
					List<ElementInfo> lstEI = new List<ElementInfo>();
					foreach (DataRowView drv in drvs)
					{
						ElementInfo eiTemp = new ElementInfo();
						eiTemp.ElementID = drv["ElementID"].ToString();
						eiTemp.ParentElementID = drv["ParentElementID"].ToString();
						eiTemp.ElementGuid = (Guid)drv["ElementGuid"];
						// The cast succeeds because every found row has a parent other than ROOT,
						// so ParentElementGuid was set during translation.
						eiTemp.ParentElementGuid = (Guid)drv["ParentElementGuid"];
						eiTemp.SubstationID = drv["SubstationID"].ToString();
						lstEI.Add(eiTemp);
					}
					_d.Add(dr["ElementID"].ToString(), lstEI);
				}
				foreach (DataRow dr in _dt.Rows)
				{
					// Takes the value at column position 6 of the filtered copy as this device's
					// Guid. This depends on the column order of the typed tbl_element_data table.
					Guid gTemp = (Guid)dr.ItemArray.GetValue(6);
					LoadStack(dr["ElementID"].ToString(), _d);
					// Popping returns the descendants in the reverse of the order in which they
					// were pushed. It also leaves GuidStack empty for the next device.
					while (GuidStack.Count > 0)
					{
						DataRow dr2 = ds_element_children1.tbl_element_children_per_element.NewRow();
						dr2["deviceID"] = gTemp;
						dr2["childID"] = GuidStack.Pop();
						dr2["SubstationID"] = dr["SubstationID"].ToString();
						ds_element_children1.tbl_element_children_per_element.Rows.Add(dr2);
					}
				}
				SqlComInsertChildren.Parameters[0].Value = ds_element_children1.tbl_element_children_per_element;
				SqlCon1.Open();
				SqlComInsertChildren.ExecuteNonQuery();
				SqlCon1.Close();
			}
			catch (Exception ex)
			{
				// Closed so the connection can be opened again; the error goes on to the Process
				// method, which shows it and records the job as Failed.
				SqlCon1.Close();
				throw new Exception(ex.Message + " Add Children to Database", ex);
			}
		}

		/// <summary>
		/// Walks down the tree depth first from _elementID and pushes the Guid of every descendant,
		/// except primary and secondary lines. Lines are still walked through, so elements beyond
		/// them are included. For example, with Rcl7 → PC1a → Xfmr3 → SC1b → Con9, the Guids of
		/// Xfmr3 and Con9 are pushed for Rcl7. Parent links must form a tree; a cycle would recurse
		/// without end.
		/// </summary>
		private void LoadStack(string _elementID, Dictionary<string, List<ElementInfo>> _dict)
		{
			try
			{
				// Every ID reached here is a key, because both the keys and the child lists come
				// from the same table.
				List<ElementInfo> dict = _dict[_elementID];
				foreach (ElementInfo drRich in dict)
				{
					Guid drG = drRich.ElementGuid;
					// The patterns match any ID that begins with "PC" or "SC".
					if (!Regex.IsMatch(drRich.ElementID, "^PC.*") && !Regex.IsMatch(drRich.ElementID, "^SC.*"))
					{
						GuidStack.Push(drG);
					}
					LoadStack(drRich.ElementID, _dict);
				}
			}
			catch (Exception ex)
			{
				// Errors are shown but not rethrown. The Guids pushed so far stay on the stack and
				// are still written.
				MessageBox.Show(ex.Message + " Add LoadStack");
			}
		}

		/// <summary>
		/// Copies each consumer's Guid, parent Guid, coordinates and substation into the XY buffer.
		/// The adapter then inserts every added row into the holder table. When the connection is
		/// closed, the adapter opens and closes it itself.
		/// </summary>
		private void AddConsumerXYData(Ds_Process_Elements _ds)
		{
			DataView dv = new DataView(_ds.tbl_element_data);
			dv.RowFilter = "ElementID LIKE 'Con*'";
			DataTable dt = dv.ToTable();
			
			ds_X_Y_data1.Clear();
			try
			{
				foreach (DataRow dr in dt.Rows)
				{
					DataRow drNew = ds_X_Y_data1.tbl_X_Y_Data.NewRow();
					StringBuilder sb = new StringBuilder(dr["ElementID"].ToString());
					// Drops the three-character "Con" prefix, so "Con1234" is stored as LocationID
					// "1234".
					sb = sb.Remove(0, 3);
					drNew["LocationID"] = sb;
					drNew["modelGuidID"] = dr["ElementGuid"];
					drNew["parent_model_element_ID"] = dr["ParentElementGuid"];
					drNew["X"] = dr["X_Coord"];
					drNew["Y"] = dr["Y_Coord"];
					drNew["Lat"] = dr["Lat"];
					drNew["Long"] = dr["Long"];
					drNew["SubstationID"] = dr["SubstationID"];
					ds_X_Y_data1.tbl_X_Y_Data.Rows.Add(drNew);
				}
				SqlDap_X_Y_Data.Update(ds_X_Y_data1, "tbl_X_Y_Data");
			}
			catch (Exception ex)
			{
				// "throw;" rethrows the original exception and keeps its stack trace, so the
				// calling Process method records Failed.
				throw;
			}
		}

		/// <summary>
		/// Chooses the ID prefix for the kind. It also chooses how many leading characters
		/// AddRowsToDatabase strips to form mapID, which match the prefix length ("F" is 1, "Sw" is
		/// 2, "Xfmr" is 4, the others are 3). Finally it chooses the modelType string stored in the
		/// database. Both primary line kinds store "PrimaryLine", both secondary line kinds store
		/// "SecondaryLine", and Leader stores "SecondaryLeader".
		/// </summary>
		private void AddModelElements(ModelType _mt, Ds_Process_Elements _ds)
		{
			DataView dv = new DataView(_ds.tbl_element_data);
			switch (_mt)
			{
				case ModelType.Substation:
					dv.RowFilter = "ElementID LIKE 'Sub*'";
					AddRowsToDatabase(dv.ToTable(), 3, ModelType.Substation.ToString());
					break;
				case ModelType.Recloser:
					dv.RowFilter = "ElementID LIKE 'Rcl*'";
					AddRowsToDatabase(dv.ToTable(), 3, ModelType.Recloser.ToString());
					break;
				case ModelType.Fuse:
					dv.RowFilter = "ElementID LIKE 'F*'";
					AddRowsToDatabase(dv.ToTable(), 1, ModelType.Fuse.ToString());
					break;
				case ModelType.Sectionalizer:
					dv.RowFilter = "ElementID LIKE 'SEC*'";
					AddRowsToDatabase(dv.ToTable(), 3, ModelType.Sectionalizer.ToString());
					break;
				case ModelType.OverCurrentDevice:
					dv.RowFilter = "ElementID LIKE 'OCD*'";
					AddRowsToDatabase(dv.ToTable(), 3, ModelType.OverCurrentDevice.ToString());
					break;
				case ModelType.Switch:
					dv.RowFilter = "ElementID LIKE 'Sw*'";
					AddRowsToDatabase(dv.ToTable(), 2, ModelType.Switch.ToString());
					break;
				case ModelType.Transformer:
					dv.RowFilter = "ElementID LIKE 'Xfmr*'";
					AddRowsToDatabase(dv.ToTable(), 4, ModelType.Transformer.ToString());
					break;
				case ModelType.PrimaryLine1:
					dv.RowFilter = "ElementID LIKE 'PC1*'";
					AddRowsToDatabase(dv.ToTable(), 3, "PrimaryLine");
					break;
				case ModelType.PrimaryLine2:
					dv.RowFilter = "ElementID LIKE 'PC2*'";
					AddRowsToDatabase(dv.ToTable(), 3, "PrimaryLine");
					break;
				case ModelType.SecondaryLine1:
					dv.RowFilter = "ElementID LIKE 'SC1*'";
					AddRowsToDatabase(dv.ToTable(), 3, "SecondaryLine");
					break;
				case ModelType.SecondaryLine2:
					dv.RowFilter = "ElementID LIKE 'SC2*'";
					AddRowsToDatabase(dv.ToTable(), 3, "SecondaryLine");
					break;
				case ModelType.Leader:
					dv.RowFilter = "ElementID LIKE 'Ldr*'";
					AddRowsToDatabase(dv.ToTable(), 3, "SecondaryLeader");
					break;
				case ModelType.Regulator:
					dv.RowFilter = "ElementID LIKE 'Reg*'";
					AddRowsToDatabase(dv.ToTable(), 3, ModelType.Regulator.ToString());
					break;
				case ModelType.Capacitor:
					dv.RowFilter = "ElementID LIKE 'Cap*'";
					AddRowsToDatabase(dv.ToTable(), 3, ModelType.Capacitor.ToString());
					break;
				case ModelType.Consumer:
					dv.RowFilter = "ElementID LIKE 'Con*'";
					AddRowsToDatabase(dv.ToTable(), 3, ModelType.Consumer.ToString());
					break;
			}
		}

		/// <summary>
		/// Turns each filtered element into a tbl_system_model_elements row. The element's Guid
		/// becomes ID and its parent's Guid becomes parentID. All rows are then sent in one call to
		/// InsertSystemElements.
		/// </summary>
		private void AddRowsToDatabase(DataTable _dt, int _prefixCount, string _databaseModelType)
		{
			try
			{
				ds_system_model_elements1.Clear();
				foreach (DataRow dr in _dt.Rows)
				{
					DataRow drNew = ds_system_model_elements1.tbl_system_model_elements.NewRow();
					drNew["ID"] = dr["ElementGuid"];
					StringBuilder sb = new StringBuilder(dr["ElementID"].ToString());
					// Line IDs keep their prefix. "PC1x9" is stored as mapID "PC1x9", while
					// "Xfmr552" with a prefix count of 4 becomes "552".
					if (!(_databaseModelType == "PrimaryLine" | _databaseModelType == "SecondaryLine"))
					{
						sb = sb.Remove(0, _prefixCount);
					}
					drNew["mapID"] = sb;
					drNew["modelType"] = _databaseModelType;
					drNew["parentID"] = dr["ParentElementGuid"];
					drNew["downStreamPhase"] = dr["ElementPhase"];
					drNew["X"] = dr["X_Coord"];
					drNew["Y"] = dr["Y_Coord"];
					drNew["SubstationID"] = dr["SubstationID"];
					drNew["Lat"] = dr["Lat"];
					drNew["Long"] = dr["Long"];
					ds_system_model_elements1.tbl_system_model_elements.Rows.Add(drNew);
				}
				SqlComInsertSystemModelElements.Parameters[0].Value = ds_system_model_elements1.tbl_system_model_elements;
				SqlCon1.Open();
				SqlComInsertSystemModelElements.ExecuteNonQuery();
				SqlCon1.Close();
			}
			catch (Exception ex)
			{
				// As in AddChildrenToDatabase: closed, and passed on so the job is recorded as Failed.
				SqlCon1.Close();
				throw;
			}
		}

		/// <summary>
		/// The caller passes the complete clause, including " Where". It is appended to the stored
		/// text of all three holder deletes, and those deletes run later in TransferInNewModel with
		/// this text. Errors are shown, not rethrown.
		/// </summary>
		public void ClearOutTempTables(string _whereString)
		{
			try
			{
				SqlCon1.Open();
				SqlComDeleteElementChildrenTempHolder.CommandText += _whereString;
				SqlComDeleteElementChildrenTempHolder.ExecuteNonQuery();
				SqlComDeleteSystemModelElementTempHolder.CommandText += _whereString;
				SqlComDeleteSystemModelElementTempHolder.ExecuteNonQuery();
				SqlComDeleteXYDataTempholder.CommandText += _whereString;
				SqlComDeleteXYDataTempholder.ExecuteNonQuery();
				SqlCon1.Close();
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// For each of XY data, model elements and children, the live rows of the listed
		/// substations are deleted before the holder rows are copied in. Consumer counts are
		/// rebuilt after the copy because they are computed from the live tables. With an empty
		/// list, GetWhereStatement returns "" and every command runs with no filter. The form's
		/// callback runs through Invoke, which waits until it finishes.
		/// </summary>
		public void TransferInNewModel(List<string> _SubstationList)
		{
			try
			{
				SqlCon1.Open();
				string strWhereString = GetWhereStatement(_SubstationList, "SubstationID", true);

				//Delete current records in the main tables.
				SqlComDeleteXYData.CommandText += strWhereString;
				SqlComDeleteXYData.ExecuteNonQuery();
				SqlComCopyOverXYData.CommandText += strWhereString;
				SqlComCopyOverXYData.ExecuteNonQuery();

				SqlComDeleteSystemModelElements.CommandText += strWhereString;
				SqlComDeleteSystemModelElements.ExecuteNonQuery();
				SqlComCopyOverSystemModelElements.CommandText += strWhereString;
				SqlComCopyOverSystemModelElements.ExecuteNonQuery();

				SqlComDeleteElementChildren.CommandText += strWhereString;
				SqlComDeleteElementChildren.ExecuteNonQuery();
				SqlComCopyOverElementChildren.CommandText += strWhereString;
				SqlComCopyOverElementChildren.ExecuteNonQuery();

				//Deal with downstream consumers here.
				sqlComDeleteConsumerCountPerSectDevPerPhaseTemp.CommandText += strWhereString;
				sqlComDeleteConsumerCountPerSectDevPerPhaseTemp.ExecuteNonQuery();

				// Runs while the connection is still open, because the readers and inserts it uses
				// need an open connection.
				InsertConsumerCountsToTemp(_SubstationList);

				sqlComDeleteConsumerCountPerSectDevPerPhase.CommandText += strWhereString;
				sqlComDeleteConsumerCountPerSectDevPerPhase.ExecuteNonQuery();
				sqlComCopyOverConsumerCountsPerSectDevPerPhase.CommandText += strWhereString;
				sqlComCopyOverConsumerCountsPerSectDevPerPhase.ExecuteNonQuery();

				//Delete Temporary Elements
				sqlComDeleteConsumerCountPerSectDevPerPhaseTemp.ExecuteNonQuery();
				SqlComDeleteElementChildrenTempHolder.ExecuteNonQuery();
				SqlComDeleteSystemModelElementTempHolder.ExecuteNonQuery();
				SqlComDeleteXYDataTempholder.ExecuteNonQuery();
				SqlCon1.Close();
				Mycaller.Invoke(new MethodInvoker(Mycaller.UpdateServerComplete));
			}

			catch (Exception ex)
			{
				// Closing the connection also closes a reader left open by the consumer counts.
				SqlCon1.Close();
				MessageBox.Show(ex.Message);
			}
		}

		/// <summary>
		/// Counts consumer descendants per sectionalizing device and per phase, and writes one
		/// holder row for each device and phase. The texts of the two query commands are saved
		/// first and restored at the end, so each call starts from the base text.
		/// </summary>
		private void InsertConsumerCountsToTemp(List<string> _substationList)
		{
			SqlDataReader thisReader;
			System.Collections.Generic.List<string> lstSectDevices = new System.Collections.Generic.List<string>();
			string tmpGetCMDText = SqlComGetConsumerCounts.CommandText;
			string tmpGetIDsText = sqlComGetSectDeviceIDs.CommandText;

			try
			{
				#region [Get Object IDs]
				// The valid device types come from tbl_sectionalizing_devices and are joined
				// without the Where portion, so they fit inside the IN(...) list. With no
				// substations there is no Where clause for them to follow, so they start it.
				string strSubstationWhere = GetWhereStatement(_substationList, "SubstationID", true);
				// With substations S1 and S2 and the valid types Recloser and Fuse, the base text
				// gets " Where SubstationID In('S1','S2') And modeltype IN('Recloser','Fuse')".
				sqlComGetSectDeviceIDs.CommandText += strSubstationWhere + (strSubstationWhere == "" ? " Where" : " And") + " modeltype IN(" + GetWhereStatement(GetValidSectDevices(), "", false) + ")";
				thisReader = sqlComGetSectDeviceIDs.ExecuteReader();
				while (thisReader.Read())
				{
					lstSectDevices.Add(thisReader[0].ToString());
				}
				thisReader.Close();
				#endregion

				#region [Build Dictionary]
				//Setup dictionary of device IDs to ConsumerCountObjects so we can store our results as we progress through the consumer elements.
				Dictionary<string, ConsumerCountObject> dctConsumerCountChildrenPerLCDevice = new Dictionary<string, ConsumerCountObject>();
				// Every device gets an entry before counting starts. A device with no consumer
				// rows keeps an empty list and gets no holder row.
				foreach (string LCObject in lstSectDevices)
				{
					ConsumerCountObject cTemp = new ConsumerCountObject();
					cTemp.DeviceID = LCObject;
					cTemp.CountObjectList = new List<CountPerPhaseObject>();
					dctConsumerCountChildrenPerLCDevice.Add(LCObject, cTemp);
				}
				#endregion

				#region [Get Child Data]
				//Build our big query to get the consumers!
				SqlComGetConsumerCounts.CommandText += GetWhereStatement(lstSectDevices, "tbl_element_children_per_element.deviceID", true);
				SqlComGetConsumerCounts.CommandText += " And (tbl_system_model_elements.modelType = 'Consumer')";
				// Reader columns are used as 0 = device ID, 1 = model type, 2 = substation and 3 =
				// consumer phase.
				thisReader = SqlComGetConsumerCounts.ExecuteReader();
				bool foundRecord = false;
				while (thisReader.Read())
				{
					if (dctConsumerCountChildrenPerLCDevice.ContainsKey(thisReader[0].ToString()))
					{
						ConsumerCountObject cTemp = dctConsumerCountChildrenPerLCDevice[thisReader[0].ToString()];
						if (!(Information.IsDBNull(thisReader[1])))
						{
							// Model type and substation are overwritten for each row of the same
							// device. Every row carries the device's own values.
							cTemp.ModelType = thisReader[1].ToString();
						}
						if (!(Information.IsDBNull(thisReader[2])))
						{
							cTemp.SubstationID = thisReader[2].ToString();
						}
						if (!(Information.IsDBNull(thisReader[3])))
						{
							// Adds one to the matching phase entry or creates a new entry with
							// count 1. For example, rows for D1 with phases A, A and B give A=2
							// and B=1.
							foreach (CountPerPhaseObject cppo in cTemp.CountObjectList)
							{
								if (cppo.AssociatedPhase == thisReader[3].ToString())
								{
									cppo.ConsumerCount = cppo.ConsumerCount + 1;
									foundRecord = true;
									break;
								}
							}
							if (!foundRecord)
							{
								CountPerPhaseObject cppo = new CountPerPhaseObject();
								cppo.AssociatedPhase = thisReader[3].ToString();
								cppo.ConsumerCount = 1;
								cTemp.CountObjectList.Add(cppo);
							}
							// Reset for each row, so a match on one row does not stop the next
							// row's phase from being added.
							foundRecord = false;
						}
					}
				}
				thisReader.Close();

				//Now Loop through the dictionary of consumerCountObjects and update tables.
				foreach (string key in dctConsumerCountChildrenPerLCDevice.Keys)
				{
					ConsumerCountObject cTemp = dctConsumerCountChildrenPerLCDevice[key];
					foreach (CountPerPhaseObject cppTemp in cTemp.CountObjectList)
					{
						// The device ID text came from the Guid ID column, so new Guid can parse
						// it.
						sqlComInsertConsumerCountPerDevicePerPhaseToTemp.Parameters[0].Value = new Guid(cTemp.DeviceID);
						sqlComInsertConsumerCountPerDevicePerPhaseToTemp.Parameters[1].Value = cTemp.ModelType;
						sqlComInsertConsumerCountPerDevicePerPhaseToTemp.Parameters[2].Value = cppTemp.AssociatedPhase;
						sqlComInsertConsumerCountPerDevicePerPhaseToTemp.Parameters[3].Value = cppTemp.ConsumerCount;
						sqlComInsertConsumerCountPerDevicePerPhaseToTemp.Parameters[4].Value = cTemp.SubstationID;
						sqlComInsertConsumerCountPerDevicePerPhaseToTemp.ExecuteNonQuery();
					}
				}
				#endregion

			}
			catch (Exception ex)
			{
				// Passed on to TransferInNewModel, which shows it and stops before it replaces the
				// live consumer counts with an incomplete holder table.
				throw;
			}
			finally
			{
				// The base query texts are restored even on failure, so the next call appends to
				// the original texts.
				SqlComGetConsumerCounts.CommandText = tmpGetCMDText;
				sqlComGetSectDeviceIDs.CommandText = tmpGetIDsText;
			}
		}

		/// <summary>
		/// Reads the modelType list from tbl_sectionalizing_devices and skips NULLs. It needs the
		/// connection to be open already. On an error the message is shown and the list gathered so
		/// far is returned.
		/// </summary>
		private List<string> GetValidSectDevices()
		{
			List<string> lstRe = new List<string>();
			SqlDataReader thisReader;

			try
			{
				thisReader = sqlComGetValidSectDevices.ExecuteReader();
				while (thisReader.Read())
				{
					if (!(Information.IsDBNull(thisReader[0])))
					{
						lstRe.Add(thisReader[0].ToString());
					}
				}
				thisReader.Close();
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message);
			}

			return lstRe;
        }

        /// <summary>
        /// Quotes each item, doubles any single quote inside it and joins the items with commas. A
        /// null item becomes ''. For example, ["S1","O'N"] with "SubstationID" and true gives "
        /// Where SubstationID In('S1','O''N')", and with false gives "'S1','O''N'". An empty list
        /// gives "" either way.
        /// </summary>
        private string GetWhereStatement(List<string> _ItemList, string _fieldName, bool _addWherePortion)
        {
            string strRe = "";
            foreach (string thisString in _ItemList)
            {
                string safeString = thisString == null ? "" : thisString.Replace("'", "''");
                if (strRe == "")
                {
                    strRe = "'" + safeString + "'";
                }
                else
                {
                    strRe += ",'" + safeString + "'";
                }
            }

            if (!(strRe == ""))
            {
                if (_addWherePortion)
                {
                    strRe = " Where " + _fieldName + " In(" + strRe + ")";
                }
            }

            return strRe;
        }

        /// <summary>
        /// Disposes the designer container only when disposing is true and the container exists.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Creates the connection, the commands, the adapters and the typed datasets, and gives
        /// each command its text, timeout (in seconds) and parameters. Several SQL texts are loaded
        /// from the component's resources. BeginInit and EndInit enclose the dataset setup.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(cmp_pyxis_model_update));
            this.SqlCon1 = new SqlConnection();
            this.sqlSelectCommand1 = new SqlCommand();
            this.sqlInsertCommand1 = new SqlCommand();
            this.sqlUpdateCommand1 = new SqlCommand();
            this.sqlDeleteCommand1 = new SqlCommand();
            this.SqlDap_X_Y_Data = new SqlDataAdapter();
            this.SqlDapSystemModelElements = new SqlDataAdapter();
            this.sqlCommand1 = new SqlCommand();
            this.sqlCommand2 = new SqlCommand();
            this.sqlCommand3 = new SqlCommand();
            this.sqlCommand4 = new SqlCommand();
            this.SqlDapElementChildren = new SqlDataAdapter();
            this.sqlCommand5 = new SqlCommand();
            this.sqlCommand6 = new SqlCommand();
            this.sqlCommand7 = new SqlCommand();
            this.sqlCommand8 = new SqlCommand();
            this.SqlComDeleteXYDataTempholder = new SqlCommand();
            this.SqlComDeleteSystemModelElementTempHolder = new SqlCommand();
            this.SqlComDeleteElementChildrenTempHolder = new SqlCommand();
            this.SqlComDeleteSystemModelElements = new SqlCommand();
            this.SqlComDeleteXYData = new SqlCommand();
            this.SqlComDeleteElementChildren = new SqlCommand();
            this.SqlComCopyOverXYData = new SqlCommand();
            this.SqlComCopyOverElementChildren = new SqlCommand();
            this.SqlComCopyOverSystemModelElements = new SqlCommand();
            this.ds_system_model_elements1 = new Ds_system_model_elements();
            this.ds_element_children1 = new Ds_element_children();
            this.ds_X_Y_data1 = new Ds_X_Y_data();
            this.sqlComGetValidSectDevices = new SqlCommand();
            this.sqlComInsertConsumerCountPerDevicePerPhaseToTemp = new SqlCommand();
            this.sqlComGetSectDeviceIDs = new SqlCommand();
            this.sqlComDeleteConsumerCountPerSectDevPerPhaseTemp = new SqlCommand();
            this.sqlComDeleteConsumerCountPerSectDevPerPhase = new SqlCommand();
            this.sqlComCopyOverConsumerCountsPerSectDevPerPhase = new SqlCommand();
            this.SqlComGetConsumerCounts = new SqlCommand();
            this.SqlComInsertChildren = new SqlCommand();
            this.SqlComInsertSystemModelElements = new SqlCommand();
            ((System.ComponentModel.ISupportInitialize)(this.ds_system_model_elements1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.ds_element_children1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.ds_X_Y_data1)).BeginInit();
            // 
            // SqlCon1
            // 
            this.SqlCon1.ConnectionString = "Data Source=(local)\\sql2014;Initial Catalog=OMS_Version3;Persist Security Info=True;User ID=app_user;Password=<password>";
            this.SqlCon1.FireInfoMessageEventOnUserErrors = false;
            // 
            // sqlSelectCommand1
            // 
            this.sqlSelectCommand1.CommandText = "SELECT        rowid, LocationID, modelGuidID, parent_model_element_ID, X, Y, SubstationID, Lat, Long\r\nFROM            tbl_X_Y_Data_temp_holder";
            this.sqlSelectCommand1.CommandTimeout = 360;
            this.sqlSelectCommand1.Connection = this.SqlCon1;
            // 
            // sqlInsertCommand1
            // 
            this.sqlInsertCommand1.CommandText = resources.GetString("sqlInsertCommand1.CommandText");
            this.sqlInsertCommand1.CommandTimeout = 360;
            this.sqlInsertCommand1.Connection = this.SqlCon1;
            this.sqlInsertCommand1.Parameters.AddRange(new SqlParameter[] {
                new SqlParameter("@LocationID", SqlDbType.NVarChar, 0, "LocationID"),
                new SqlParameter("@modelGuidID", SqlDbType.UniqueIdentifier, 0, "modelGuidID"),
                new SqlParameter("@parent_model_element_ID", SqlDbType.UniqueIdentifier, 0, "parent_model_element_ID"),
                new SqlParameter("@X", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(24)), ((byte)(12)), "X", DataRowVersion.Current, null),
                new SqlParameter("@Y", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(24)), ((byte)(12)), "Y", DataRowVersion.Current, null),
                new SqlParameter("@SubstationID", SqlDbType.VarChar, 0, "SubstationID"),
                new SqlParameter("@Lat", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(24)), ((byte)(11)), "Lat", DataRowVersion.Current, null),
                new SqlParameter("@Long", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(24)), ((byte)(11)), "Long", DataRowVersion.Current, null)});
            // 
            // sqlUpdateCommand1
            // 
            this.sqlUpdateCommand1.CommandText = resources.GetString("sqlUpdateCommand1.CommandText");
            this.sqlUpdateCommand1.CommandTimeout = 360;
            this.sqlUpdateCommand1.Connection = this.SqlCon1;
            this.sqlUpdateCommand1.Parameters.AddRange(new SqlParameter[] {
                new SqlParameter("@LocationID", SqlDbType.NVarChar, 0, "LocationID"),
                new SqlParameter("@modelGuidID", SqlDbType.UniqueIdentifier, 0, "modelGuidID"),
                new SqlParameter("@parent_model_element_ID", SqlDbType.UniqueIdentifier, 0, "parent_model_element_ID"),
                new SqlParameter("@X", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(24)), ((byte)(12)), "X", DataRowVersion.Current, null),
                new SqlParameter("@Y", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(24)), ((byte)(12)), "Y", DataRowVersion.Current, null),
                new SqlParameter("@SubstationID", SqlDbType.VarChar, 0, "SubstationID"),
                new SqlParameter("@Lat", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(24)), ((byte)(12)), "Lat", DataRowVersion.Current, null),
                new SqlParameter("@Long", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Long", DataRowVersion.Current, null),
                new SqlParameter("@Original_rowid", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(0)), "rowid", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_LocationID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "LocationID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_LocationID", SqlDbType.NVarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "LocationID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_modelGuidID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "modelGuidID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_modelGuidID", SqlDbType.UniqueIdentifier, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "modelGuidID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_parent_model_element_ID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "parent_model_element_ID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_parent_model_element_ID", SqlDbType.UniqueIdentifier, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "parent_model_element_ID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_X", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "X", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_X", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(12)), "X", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_Y", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "Y", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_Y", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(12)), "Y", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_SubstationID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "SubstationID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_SubstationID", SqlDbType.VarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "SubstationID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_Lat", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "Lat", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_Lat", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Lat", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_Long", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "Long", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_Long", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Long", DataRowVersion.Original, null),
                new SqlParameter("@rowid", SqlDbType.Decimal, 9, ParameterDirection.Input, false, ((byte)(18)), ((byte)(0)), "rowid", DataRowVersion.Current, null)});
            // 
            // sqlDeleteCommand1
            // 
            this.sqlDeleteCommand1.CommandText = resources.GetString("sqlDeleteCommand1.CommandText");
            this.sqlDeleteCommand1.Connection = this.SqlCon1;
            this.sqlDeleteCommand1.Parameters.AddRange(new SqlParameter[] {
                new SqlParameter("@Original_rowid", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(0)), "rowid", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_LocationID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "LocationID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_LocationID", SqlDbType.NVarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "LocationID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_modelGuidID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "modelGuidID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_modelGuidID", SqlDbType.UniqueIdentifier, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "modelGuidID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_parent_model_element_ID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "parent_model_element_ID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_parent_model_element_ID", SqlDbType.UniqueIdentifier, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "parent_model_element_ID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_X", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "X", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_X", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(12)), "X", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_Y", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "Y", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_Y", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(12)), "Y", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_SubstationID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "SubstationID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_SubstationID", SqlDbType.VarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "SubstationID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_Lat", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "Lat", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_Lat", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Lat", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_Long", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "Long", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_Long", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Long", DataRowVersion.Original, null)});
            // 
            // SqlDap_X_Y_Data
            // 
            this.SqlDap_X_Y_Data.DeleteCommand = this.sqlDeleteCommand1;
            this.SqlDap_X_Y_Data.InsertCommand = this.sqlInsertCommand1;
            this.SqlDap_X_Y_Data.SelectCommand = this.sqlSelectCommand1;
            this.SqlDap_X_Y_Data.TableMappings.AddRange(new System.Data.Common.DataTableMapping[] {
                new System.Data.Common.DataTableMapping("Table", "tbl_X_Y_Data_temp_holder", new System.Data.Common.DataColumnMapping[] {
                    new System.Data.Common.DataColumnMapping("rowid", "rowid"),
                    new System.Data.Common.DataColumnMapping("LocationID", "LocationID"),
                    new System.Data.Common.DataColumnMapping("modelGuidID", "modelGuidID"),
                    new System.Data.Common.DataColumnMapping("parent_model_element_ID", "parent_model_element_ID"),
                    new System.Data.Common.DataColumnMapping("X", "X"),
                    new System.Data.Common.DataColumnMapping("Y", "Y"),
                    new System.Data.Common.DataColumnMapping("SubstationID", "SubstationID"),
                    new System.Data.Common.DataColumnMapping("Lat", "Lat"),
                    new System.Data.Common.DataColumnMapping("Long", "Long")})});
            this.SqlDap_X_Y_Data.UpdateCommand = this.sqlUpdateCommand1;
            // 
            // SqlDapSystemModelElements
            // 
            this.SqlDapSystemModelElements.DeleteCommand = this.sqlCommand1;
            this.SqlDapSystemModelElements.InsertCommand = this.sqlCommand2;
            this.SqlDapSystemModelElements.SelectCommand = this.sqlCommand3;
            this.SqlDapSystemModelElements.TableMappings.AddRange(new System.Data.Common.DataTableMapping[] {
                new System.Data.Common.DataTableMapping("Table", "tbl_system_model_elements_temp_holder", new System.Data.Common.DataColumnMapping[] {
                    new System.Data.Common.DataColumnMapping("rowid", "rowid"),
                    new System.Data.Common.DataColumnMapping("ID", "ID"),
                    new System.Data.Common.DataColumnMapping("mapID", "mapID"),
                    new System.Data.Common.DataColumnMapping("modelType", "modelType"),
                    new System.Data.Common.DataColumnMapping("parentID", "parentID"),
                    new System.Data.Common.DataColumnMapping("downStreamPhase", "downStreamPhase"),
                    new System.Data.Common.DataColumnMapping("X", "X"),
                    new System.Data.Common.DataColumnMapping("Y", "Y"),
                    new System.Data.Common.DataColumnMapping("SubstationID", "SubstationID"),
                    new System.Data.Common.DataColumnMapping("Lat", "Lat"),
                    new System.Data.Common.DataColumnMapping("Long", "Long")})});
            this.SqlDapSystemModelElements.UpdateCommand = this.sqlCommand4;
            // 
            // sqlCommand1
            // 
            this.sqlCommand1.CommandText = resources.GetString("sqlCommand1.CommandText");
            this.sqlCommand1.CommandTimeout = 360;
            this.sqlCommand1.Connection = this.SqlCon1;
            this.sqlCommand1.Parameters.AddRange(new SqlParameter[] {
                new SqlParameter("@Original_rowid", SqlDbType.Int, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "rowid", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_ID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "ID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_ID", SqlDbType.UniqueIdentifier, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "ID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_mapID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "mapID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_mapID", SqlDbType.VarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "mapID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_modelType", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "modelType", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_modelType", SqlDbType.VarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "modelType", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_parentID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "parentID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_parentID", SqlDbType.UniqueIdentifier, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "parentID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_downStreamPhase", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "downStreamPhase", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_downStreamPhase", SqlDbType.VarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "downStreamPhase", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_X", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "X", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_X", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "X", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_Y", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "Y", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_Y", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Y", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_SubstationID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "SubstationID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_SubstationID", SqlDbType.VarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "SubstationID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_Lat", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "Lat", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_Lat", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Lat", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_Long", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "Long", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_Long", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Long", DataRowVersion.Original, null)});
            // 
            // sqlCommand2
            // 
            this.sqlCommand2.CommandText = resources.GetString("sqlCommand2.CommandText");
            this.sqlCommand2.CommandTimeout = 360;
            this.sqlCommand2.Connection = this.SqlCon1;
            this.sqlCommand2.Parameters.AddRange(new SqlParameter[] {
                new SqlParameter("@ID", SqlDbType.UniqueIdentifier, 0, "ID"),
                new SqlParameter("@mapID", SqlDbType.VarChar, 0, "mapID"),
                new SqlParameter("@modelType", SqlDbType.VarChar, 0, "modelType"),
                new SqlParameter("@parentID", SqlDbType.UniqueIdentifier, 0, "parentID"),
                new SqlParameter("@downStreamPhase", SqlDbType.VarChar, 0, "downStreamPhase"),
                new SqlParameter("@X", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "X", DataRowVersion.Current, null),
                new SqlParameter("@Y", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Y", DataRowVersion.Current, null),
                new SqlParameter("@SubstationID", SqlDbType.VarChar, 0, "SubstationID"),
                new SqlParameter("@Lat", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Lat", DataRowVersion.Current, null),
                new SqlParameter("@Long", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Long", DataRowVersion.Current, null)});
            // 
            // sqlCommand3
            // 
            this.sqlCommand3.CommandText = "SELECT        rowid, ID, mapID, modelType, parentID, downStreamPhase, X, Y, SubstationID, Lat, Long\r\nFROM            tbl_system_model_elements_temp_holder";
            this.sqlCommand3.CommandTimeout = 360;
            this.sqlCommand3.Connection = this.SqlCon1;
            // 
            // sqlCommand4
            // 
            this.sqlCommand4.CommandText = resources.GetString("sqlCommand4.CommandText");
            this.sqlCommand4.CommandTimeout = 360;
            this.sqlCommand4.Connection = this.SqlCon1;
            this.sqlCommand4.Parameters.AddRange(new SqlParameter[] {
                new SqlParameter("@ID", SqlDbType.UniqueIdentifier, 0, "ID"),
                new SqlParameter("@mapID", SqlDbType.VarChar, 0, "mapID"),
                new SqlParameter("@modelType", SqlDbType.VarChar, 0, "modelType"),
                new SqlParameter("@parentID", SqlDbType.UniqueIdentifier, 0, "parentID"),
                new SqlParameter("@downStreamPhase", SqlDbType.VarChar, 0, "downStreamPhase"),
                new SqlParameter("@X", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "X", DataRowVersion.Current, null),
                new SqlParameter("@Y", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Y", DataRowVersion.Current, null),
                new SqlParameter("@SubstationID", SqlDbType.VarChar, 0, "SubstationID"),
                new SqlParameter("@Lat", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Lat", DataRowVersion.Current, null),
                new SqlParameter("@Long", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Long", DataRowVersion.Current, null),
                new SqlParameter("@Original_rowid", SqlDbType.Int, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "rowid", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_ID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "ID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_ID", SqlDbType.UniqueIdentifier, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "ID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_mapID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "mapID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_mapID", SqlDbType.VarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "mapID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_modelType", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "modelType", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_modelType", SqlDbType.VarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "modelType", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_parentID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "parentID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_parentID", SqlDbType.UniqueIdentifier, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "parentID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_downStreamPhase", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "downStreamPhase", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_downStreamPhase", SqlDbType.VarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "downStreamPhase", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_X", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "X", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_X", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "X", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_Y", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "Y", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_Y", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Y", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_SubstationID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "SubstationID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_SubstationID", SqlDbType.VarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "SubstationID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_Lat", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "Lat", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_Lat", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Lat", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_Long", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "Long", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_Long", SqlDbType.Decimal, 0, ParameterDirection.Input, false, ((byte)(18)), ((byte)(11)), "Long", DataRowVersion.Original, null),
                new SqlParameter("@rowid", SqlDbType.Int, 4, "rowid")});
            this.sqlCommand4.UpdatedRowSource = UpdateRowSource.None;
            // 
            // SqlDapElementChildren
            // 
            this.SqlDapElementChildren.DeleteCommand = this.sqlCommand5;
            this.SqlDapElementChildren.InsertCommand = this.sqlCommand6;
            this.SqlDapElementChildren.SelectCommand = this.sqlCommand7;
            this.SqlDapElementChildren.TableMappings.AddRange(new System.Data.Common.DataTableMapping[] {
                new System.Data.Common.DataTableMapping("Table", "tbl_element_children_per_element_temp_holder", new System.Data.Common.DataColumnMapping[] {
                    new System.Data.Common.DataColumnMapping("rowid", "rowid"),
                    new System.Data.Common.DataColumnMapping("deviceID", "deviceID"),
                    new System.Data.Common.DataColumnMapping("childID", "childID"),
                    new System.Data.Common.DataColumnMapping("SubstationID", "SubstationID")})});
            this.SqlDapElementChildren.UpdateCommand = this.sqlCommand8;
            // 
            // sqlCommand5
            // 
            this.sqlCommand5.CommandText = resources.GetString("sqlCommand5.CommandText");
            this.sqlCommand5.CommandTimeout = 360;
            this.sqlCommand5.Connection = this.SqlCon1;
            this.sqlCommand5.Parameters.AddRange(new SqlParameter[] {
                new SqlParameter("@Original_rowid", SqlDbType.Int, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "rowid", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_deviceID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "deviceID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_deviceID", SqlDbType.UniqueIdentifier, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "deviceID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_childID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "childID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_childID", SqlDbType.VarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "childID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_SubstationID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "SubstationID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_SubstationID", SqlDbType.VarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "SubstationID", DataRowVersion.Original, null)});
            // 
            // sqlCommand6
            // 
            this.sqlCommand6.CommandText = resources.GetString("sqlCommand6.CommandText");
            this.sqlCommand6.CommandTimeout = 360;
            this.sqlCommand6.Connection = this.SqlCon1;
            this.sqlCommand6.Parameters.AddRange(new SqlParameter[] {
                new SqlParameter("@deviceID", SqlDbType.UniqueIdentifier, 0, "deviceID"),
                new SqlParameter("@childID", SqlDbType.VarChar, 0, "childID"),
                new SqlParameter("@SubstationID", SqlDbType.VarChar, 0, "SubstationID")});
            this.sqlCommand6.UpdatedRowSource = UpdateRowSource.None;
            // 
            // sqlCommand7
            // 
            this.sqlCommand7.CommandText = "SELECT        rowid, deviceID, childID, SubstationID\r\nFROM            tbl_element_children_per_element_temp_holder";
            this.sqlCommand7.CommandTimeout = 360;
            this.sqlCommand7.Connection = this.SqlCon1;
            // 
            // sqlCommand8
            // 
            this.sqlCommand8.CommandText = resources.GetString("sqlCommand8.CommandText");
            this.sqlCommand8.CommandTimeout = 360;
            this.sqlCommand8.Connection = this.SqlCon1;
            this.sqlCommand8.Parameters.AddRange(new SqlParameter[] {
                new SqlParameter("@deviceID", SqlDbType.UniqueIdentifier, 0, "deviceID"),
                new SqlParameter("@childID", SqlDbType.VarChar, 0, "childID"),
                new SqlParameter("@SubstationID", SqlDbType.VarChar, 0, "SubstationID"),
                new SqlParameter("@Original_rowid", SqlDbType.Int, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "rowid", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_deviceID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "deviceID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_deviceID", SqlDbType.UniqueIdentifier, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "deviceID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_childID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "childID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_childID", SqlDbType.VarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "childID", DataRowVersion.Original, null),
                new SqlParameter("@IsNull_SubstationID", SqlDbType.Int, 0, ParameterDirection.Input, ((byte)(0)), ((byte)(0)), "SubstationID", DataRowVersion.Original, true, null, "", "", ""),
                new SqlParameter("@Original_SubstationID", SqlDbType.VarChar, 0, ParameterDirection.Input, false, ((byte)(0)), ((byte)(0)), "SubstationID", DataRowVersion.Original, null),
                new SqlParameter("@rowid", SqlDbType.Int, 4, "rowid")});
            this.sqlCommand8.UpdatedRowSource = UpdateRowSource.None;
            // 
            // SqlComDeleteXYDataTempholder
            // 
            this.SqlComDeleteXYDataTempholder.CommandText = "DELETE FROM tbl_X_Y_Data_temp_holder";
            this.SqlComDeleteXYDataTempholder.CommandTimeout = 300;
            this.SqlComDeleteXYDataTempholder.Connection = this.SqlCon1;
            // 
            // SqlComDeleteSystemModelElementTempHolder
            // 
            this.SqlComDeleteSystemModelElementTempHolder.CommandText = "DELETE FROM tbl_system_model_elements_temp_holder";
            this.SqlComDeleteSystemModelElementTempHolder.CommandTimeout = 280;
            this.SqlComDeleteSystemModelElementTempHolder.Connection = this.SqlCon1;
            // 
            // SqlComDeleteElementChildrenTempHolder
            // 
            this.SqlComDeleteElementChildrenTempHolder.CommandText = "DELETE FROM tbl_element_children_per_element_temp_holder";
            this.SqlComDeleteElementChildrenTempHolder.CommandTimeout = 280;
            this.SqlComDeleteElementChildrenTempHolder.Connection = this.SqlCon1;
            // 
            // SqlComDeleteSystemModelElements
            // 
            this.SqlComDeleteSystemModelElements.CommandText = "DELETE FROM tbl_system_model_elements";
            this.SqlComDeleteSystemModelElements.CommandTimeout = 280;
            this.SqlComDeleteSystemModelElements.Connection = this.SqlCon1;
            // 
            // SqlComDeleteXYData
            // 
            this.SqlComDeleteXYData.CommandText = "DELETE FROM tbl_X_Y_Data";
            this.SqlComDeleteXYData.CommandTimeout = 280;
            this.SqlComDeleteXYData.Connection = this.SqlCon1;
            // 
            // SqlComDeleteElementChildren
            // 
            this.SqlComDeleteElementChildren.CommandText = "DELETE FROM tbl_element_children_per_element";
            this.SqlComDeleteElementChildren.CommandTimeout = 280;
            this.SqlComDeleteElementChildren.Connection = this.SqlCon1;
            // 
            // SqlComCopyOverXYData
            // 
            this.SqlComCopyOverXYData.CommandText = resources.GetString("SqlComCopyOverXYData.CommandText");
            this.SqlComCopyOverXYData.CommandTimeout = 600;
            this.SqlComCopyOverXYData.Connection = this.SqlCon1;
            // 
            // SqlComCopyOverElementChildren
            // 
            this.SqlComCopyOverElementChildren.CommandText = resources.GetString("SqlComCopyOverElementChildren.CommandText");
            this.SqlComCopyOverElementChildren.CommandTimeout = 600;
            this.SqlComCopyOverElementChildren.Connection = this.SqlCon1;
            // 
            // SqlComCopyOverSystemModelElements
            // 
            this.SqlComCopyOverSystemModelElements.CommandText = resources.GetString("SqlComCopyOverSystemModelElements.CommandText");
            this.SqlComCopyOverSystemModelElements.CommandTimeout = 600;
            this.SqlComCopyOverSystemModelElements.Connection = this.SqlCon1;
            // 
            // ds_system_model_elements1
            // 
            this.ds_system_model_elements1.DataSetName = "Ds_system_model_elements";
            this.ds_system_model_elements1.SchemaSerializationMode = SchemaSerializationMode.IncludeSchema;
            // 
            // ds_element_children1
            // 
            this.ds_element_children1.DataSetName = "Ds_element_children";
            this.ds_element_children1.SchemaSerializationMode = SchemaSerializationMode.IncludeSchema;
            // 
            // ds_X_Y_data1
            // 
            this.ds_X_Y_data1.DataSetName = "Ds_X_Y_data";
            this.ds_X_Y_data1.SchemaSerializationMode = SchemaSerializationMode.IncludeSchema;
            // 
            // sqlComGetValidSectDevices
            // 
            this.sqlComGetValidSectDevices.CommandText = "SELECT        modelType\r\nFROM            tbl_sectionalizing_devices\r\nWHERE        (modelType NOT IN ('None'))";
            this.sqlComGetValidSectDevices.CommandTimeout = 180;
            this.sqlComGetValidSectDevices.Connection = this.SqlCon1;
            // 
            // sqlComInsertConsumerCountPerDevicePerPhaseToTemp
            // 
            this.sqlComInsertConsumerCountPerDevicePerPhaseToTemp.CommandText = resources.GetString("sqlComInsertConsumerCountPerDevicePerPhaseToTemp.CommandText");
            this.sqlComInsertConsumerCountPerDevicePerPhaseToTemp.CommandTimeout = 600;
            this.sqlComInsertConsumerCountPerDevicePerPhaseToTemp.Connection = this.SqlCon1;
            this.sqlComInsertConsumerCountPerDevicePerPhaseToTemp.Parameters.AddRange(new SqlParameter[] {
                new SqlParameter("@dvID", SqlDbType.UniqueIdentifier, 16, "DeviceID"),
                new SqlParameter("@mdlType", SqlDbType.VarChar, 50, "modeltype"),
                new SqlParameter("@phs", SqlDbType.VarChar, 50, "phase"),
                new SqlParameter("@count", SqlDbType.Int, 4, "consumerCount"),
                new SqlParameter("@substID", SqlDbType.VarChar, 50, "substationID")});
            // 
            // sqlComGetSectDeviceIDs
            // 
            this.sqlComGetSectDeviceIDs.CommandText = "SELECT        ID\r\nFROM            tbl_system_model_elements";
            this.sqlComGetSectDeviceIDs.CommandTimeout = 180;
            this.sqlComGetSectDeviceIDs.Connection = this.SqlCon1;
            // 
            // sqlComDeleteConsumerCountPerSectDevPerPhaseTemp
            // 
            this.sqlComDeleteConsumerCountPerSectDevPerPhaseTemp.CommandText = "DELETE FROM tbl_consumer_count_per_sect_device_per_phase_temp_holder";
            this.sqlComDeleteConsumerCountPerSectDevPerPhaseTemp.CommandTimeout = 180;
            this.sqlComDeleteConsumerCountPerSectDevPerPhaseTemp.Connection = this.SqlCon1;
            // 
            // sqlComDeleteConsumerCountPerSectDevPerPhase
            // 
            this.sqlComDeleteConsumerCountPerSectDevPerPhase.CommandText = "DELETE FROM tbl_consumer_count_per_sect_device_per_phase";
            this.sqlComDeleteConsumerCountPerSectDevPerPhase.CommandTimeout = 180;
            this.sqlComDeleteConsumerCountPerSectDevPerPhase.Connection = this.SqlCon1;
            // 
            // sqlComCopyOverConsumerCountsPerSectDevPerPhase
            // 
            this.sqlComCopyOverConsumerCountsPerSectDevPerPhase.CommandText = resources.GetString("sqlComCopyOverConsumerCountsPerSectDevPerPhase.CommandText");
            this.sqlComCopyOverConsumerCountsPerSectDevPerPhase.CommandTimeout = 600;
            this.sqlComCopyOverConsumerCountsPerSectDevPerPhase.Connection = this.SqlCon1;
            // 
            // SqlComGetConsumerCounts
            // 
            this.SqlComGetConsumerCounts.CommandText = resources.GetString("SqlComGetConsumerCounts.CommandText");
            this.SqlComGetConsumerCounts.CommandTimeout = 180;
            this.SqlComGetConsumerCounts.Connection = this.SqlCon1;
            // 
            // SqlComInsertChildren
            // 
            this.SqlComInsertChildren.CommandText = "InsertElementChildren";
            this.SqlComInsertChildren.CommandTimeout = 280;
            this.SqlComInsertChildren.CommandType = CommandType.StoredProcedure;
            this.SqlComInsertChildren.Connection = this.SqlCon1;
            this.SqlComInsertChildren.Parameters.AddRange(new SqlParameter[] {
                new SqlParameter("ChildrenTable", SqlDbType.Structured)});
            // 
            // SqlComInsertSystemModelElements
            // 
            this.SqlComInsertSystemModelElements.CommandText = "InsertSystemElements";
            this.SqlComInsertSystemModelElements.CommandTimeout = 300;
            this.SqlComInsertSystemModelElements.CommandType = CommandType.StoredProcedure;
            this.SqlComInsertSystemModelElements.Connection = this.SqlCon1;
            this.SqlComInsertSystemModelElements.Parameters.AddRange(new SqlParameter[] {
                new SqlParameter("ElementsTable", SqlDbType.Structured)});
            ((System.ComponentModel.ISupportInitialize)(this.ds_system_model_elements1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.ds_element_children1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.ds_X_Y_data1)).EndInit();
        }

        #region [Consumer Count Objects!]
        /// <summary>
        /// Running total for one sectionalizing device. CountObjectList starts null until
        /// InsertConsumerCountsToTemp assigns it a list.
        /// </summary>
        private class ConsumerCountObject
        {
            private string _deviceID;
            private string _modelType;
            private string _substationID;
            private List<CountPerPhaseObject> _countObjectList;
            public string DeviceID
            {
                get
                {
                    return _deviceID;
                }
                set
                {
                    _deviceID = value;
                }
            }
            public string ModelType
            {
                get
                {
                    return _modelType;
                }
                set
                {
                    _modelType = value;
                }
            }
            public string SubstationID
            {
                get
                {
                    return _substationID;
                }
                set
                {
                    _substationID = value;
                }
            }
            public List<CountPerPhaseObject> CountObjectList
            {
                get
                {
                    return _countObjectList;
                }
                set
                {
                    _countObjectList = value;
                }
            }
        }

        /// <summary>
        /// One phase entry under a device, holding the number of consumer rows seen for that phase.
        /// </summary>
        private class CountPerPhaseObject
        {
            private string _phase;
            private int _count;
            public string AssociatedPhase
            {
                get
                {
                    return _phase;
                }
                set
                {
                    _phase = value;
                }
            }
            public int ConsumerCount
            {
                get
                {
                    return _count;
                }
                set
                {
                    _count = value;
                }
            }
        }
        #endregion

        #region [Other Objects and Enums]
        /// <summary>
        /// Complete shares Successfull's value, so a status set to Successfull also compares equal
        /// to Complete.
        /// </summary>
        public enum UpdateCompleteState
        {
            Unknown,
            Successfull,
            Failed,
            Complete = Successfull // the name the form waits for
        }

        /// <summary>
        /// A value-type copy of one child row. It is collected in AddChildrenToDatabase so that
        /// LoadStack can walk the tree without reading the DataTable again.
        /// </summary>
        private struct ElementInfo
        {
            public string ElementID;
            public Guid ElementGuid;
            public string ParentElementID;
            public Guid ParentElementGuid;
            public string SubstationID;
        }

        /// <summary>
        /// Each value selects one ID prefix in AddModelElements and AddChildElementData. Lines are
        /// split into 1 and 2 by prefix (PC1/PC2, SC1/SC2) but share one database model type.
        /// </summary>
        public enum ModelType
        {
            Substation,
            Recloser,
            Fuse,
            Sectionalizer,
            OverCurrentDevice,
            Switch,
            Transformer,
            PrimaryLine1,
            PrimaryLine2,
            SecondaryLine1,
            SecondaryLine2,
            Leader,
            Regulator,
            Capacitor,
            Consumer
        }
        #endregion
    }
}
