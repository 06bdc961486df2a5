/*
 * Builds an STD data table from the user's checked substations and equipment types. It does this
 * by tracing the ArcMap geometric network downstream from each substation and reading the traced
 * features of each configured layer into the form's datasets. A button click resolves each
 * equipment layer once from the setup values. Then, for every checked substation in turn, it
 * selects the substation, flags its junctions, traces, and calls the per-equipment FillStdTbl
 * methods on whatever the trace left selected. After all substations it runs switch
 * post-processing and fills the model/map equipment tables. Datasets, counters and flags shared
 * with the other partial-class members are reset at the start of each run.
 */
using System;
using System.Diagnostics;
using Microsoft.VisualBasic;
using System.Windows.Forms;
namespace SYBELIA
{
	public partial class frm_GIS_EA_Conversion : Form
	{
		/// <summary>
		/// Runs the whole compilation on the UI thread, with labels refreshed by hand for progress.
		/// The setup values and the map's geometric network must already exist, because nothing
		/// here checks that a layer lookup succeeded before its number is used.
		/// </summary>
		private void WriteSTDButton_Click(object sender, System.EventArgs e)
		{
			try {
				// The wait cursor is set inside the try so that the finally block restores the
				// arrow cursor on every exit path, including the early return when junction flags
				// fail and any exception.
				this.Cursor = Cursors.WaitCursor;
				Lbl_CompileTime.Visible = true;
				// The start time is built from the separate hour, minute and second parts of the
				// current time. The stopwatch that follows measures the run for the elapsed-time
				// label shown at the end.
				string curTime = FormatHMS(DateTime.Now.Hour, DateTime.Now.Minute, DateTime.Now.Second);
				Lbl_CompileTime.Text = "[Compilation Start Time: " + curTime + "]";
				Stopwatch stopWatch = new Stopwatch();
				stopWatch.Start();
				// The report box and its button are hidden at the start, and are shown again only
				// if the finished table has rows with a null A4 column.
				Txt_CompileDataReport.Visible = false;
				Btn_MissingParents.Visible = false;
				// Update forces the wizard to repaint now, so the hidden controls and new labels
				// appear before the long-running work blocks the UI thread.
				this.WizardControl1.Update();
				// Zeroes the 12 counters (indexes 0 to 11) in mEquipEmptyFields and, next, the 8
				// counters (0 to 7) in mEquipEmptyDeviceFields, so counts from an earlier click do
				// not carry into this run.
				for (int i = 0; i <= 11; i++) {
					mEquipEmptyFields[i] = 0;
				}
				for (int j = 0; j <= 7; j++) {
					mEquipEmptyDeviceFields[j] = 0;
				}

				// Refreshes the shared globals from the running application's current document and
				// focus map. The geometric network and its logical network are read from that map,
				// so a map change between runs is picked up here.
				mdl_GIS_EA_Globals.g_pMxDoc = (ESRI.ArcGIS.ArcMapUI.IMxDocument)mdl_GIS_EA_Globals.g_pApp.Document;
				mdl_GIS_EA_Globals.g_pMap = mdl_GIS_EA_Globals.g_pMxDoc.FocusMap;
				var pActiveView = (ESRI.ArcGIS.Carto.IActiveView)mdl_GIS_EA_Globals.g_pMap;
				mdl_GIS_EA_Globals.g_pGeometricNetwork = mdl_GIS_EA_Globals.GeometricNetworkRef();
				mdl_GIS_EA_Globals.g_pNetwork = mdl_GIS_EA_Globals.g_pGeometricNetwork.Network;
				// Clears any leftover selection, trace results, barriers and flags, so the first
				// substation's trace starts from an empty network state.
				mdl_GIS_EA_Globals.ClearSelection();
				mdl_GIS_EA_Globals.ClearResults();
				mdl_GIS_EA_Globals.ClearBarriers();
				mdl_GIS_EA_Globals.ClearFlags();

				// For each equipment type, element 0 of its global array names a setup entry. Part
				// 0 of that setup value is parsed as a layer path and turned into a layer number
				// once, before the substation loop. Parts 1 and 2 are parsed later, where each
				// layer is read.
				string vSubSetup = GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[0]);
		    	string subPath = ParseOutLayerName(vSubSetup, 0);
		    	long subLyr = mdl_GIS_EA_Globals.GetLayerNumber(subPath);
		    	// Only the substation array supplies a second element: the column whose values
		    	// identify the checked substations.
		    	string subCol = GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[1]);
				string pC1Setup = GetSetupValue(mdl_GIS_EA_Globals.g_PC1Array[0]);
		    	string pc1Path = ParseOutLayerName(pC1Setup, 0);
		    	long pc1Lyr = mdl_GIS_EA_Globals.GetLayerNumber(pc1Path);
		    	string pC2Setup = GetSetupValue(mdl_GIS_EA_Globals.g_PC2Array[0]);
		    	string pc2Path = ParseOutLayerName(pC2Setup, 0);
		    	long pc2Lyr = mdl_GIS_EA_Globals.GetLayerNumber(pc2Path);
		    	string sC1Setup = GetSetupValue(mdl_GIS_EA_Globals.g_SC1Array[0]);
		    	string sc1Path = ParseOutLayerName(sC1Setup, 0);
		    	long sc1Lyr = mdl_GIS_EA_Globals.GetLayerNumber(sc1Path);
		    	string sC2Setup = GetSetupValue(mdl_GIS_EA_Globals.g_SC2Array[0]);
		    	string sc2Path = ParseOutLayerName(sC2Setup, 0);
		    	long sc2Lyr = mdl_GIS_EA_Globals.GetLayerNumber(sc2Path);
		    	string lDRSetup = GetSetupValue(mdl_GIS_EA_Globals.g_LdrArray[0]);
		    	string ldrPath = ParseOutLayerName(lDRSetup, 0);
		    	long ldrLyr = mdl_GIS_EA_Globals.GetLayerNumber(ldrPath);
		    	string rCLSetup = GetSetupValue(mdl_GIS_EA_Globals.g_RclArray[0]);
		    	string rclPath = ParseOutLayerName(rCLSetup, 0);
		    	long rclLyr = mdl_GIS_EA_Globals.GetLayerNumber(rclPath);
		    	string fUSESetup = GetSetupValue(mdl_GIS_EA_Globals.g_FuseArray[0]);
		    	string fusePath = ParseOutLayerName(fUSESetup, 0);
		    	long fuseLyr = mdl_GIS_EA_Globals.GetLayerNumber(fusePath);
		    	string sECSetup = GetSetupValue(mdl_GIS_EA_Globals.g_SecArray[0]);
		    	string secPath = ParseOutLayerName(sECSetup, 0);
		    	long secLyr = mdl_GIS_EA_Globals.GetLayerNumber(secPath);
		    	string oCDSetup = GetSetupValue(mdl_GIS_EA_Globals.g_OCDArray[0]);
		    	string ocdPath = ParseOutLayerName(oCDSetup, 0);
		    	long ocdLyr = mdl_GIS_EA_Globals.GetLayerNumber(ocdPath);
		    	string rEGSetup = GetSetupValue(mdl_GIS_EA_Globals.g_RegArray[0]);
		    	string regPath = ParseOutLayerName(rEGSetup, 0);
		    	long regLyr = mdl_GIS_EA_Globals.GetLayerNumber(regPath);
		    	string cAPSetup = GetSetupValue(mdl_GIS_EA_Globals.g_CapArray[0]);
		    	string capPath = ParseOutLayerName(cAPSetup, 0);
		    	long capLyr = mdl_GIS_EA_Globals.GetLayerNumber(capPath);
		    	string tRNSetup = GetSetupValue(mdl_GIS_EA_Globals.g_XfmrArray[0]);
		    	string txfPath = ParseOutLayerName(tRNSetup, 0);
		    	long txfLyr = mdl_GIS_EA_Globals.GetLayerNumber(txfPath);
		    	string sWTSetup = GetSetupValue(mdl_GIS_EA_Globals.g_SwitchArray[0]);
		    	string swPath = ParseOutLayerName(sWTSetup, 0);
		    	long swLyr = mdl_GIS_EA_Globals.GetLayerNumber(swPath);
		    	string cNSetup = GetSetupValue(mdl_GIS_EA_Globals.g_ConArray[0]);
		    	string conPath = ParseOutLayerName(cNSetup, 0);
		    	long conLyr = mdl_GIS_EA_Globals.GetLayerNumber(conPath);

				// With no checked substations, the whole block is skipped, and only the finally
				// block runs.
				string[] subArray = GetCheckedSubstations();
				if (!(subArray.Length == 0)) {
					// Turns the checked substation values in subCol into object IDs on the
					// substation layer. The loop below runs once per returned ID, not once per
					// checked name.
					long[] subOIDArray = mdl_GIS_EA_Globals.GetObjectIDGivenValues(subLyr, subCol, subArray);
					// Clearing again removes any selection that the ID lookup may have left,
					// before the first substation is selected on its own.
					mdl_GIS_EA_Globals.ClearSelection();

		    		string[] equipArray = GetCheckedEquip();
					if (!(equipArray.Length == 0)) {
						// Processing only goes ahead when the first checked equipment entry is
						// "Substations", so that entry must come first in the list from
						// GetCheckedEquip.
						if (equipArray[0] == "Substations") {
							if (equipArray[0] != "Error") {
		      		    		// The three datasets are cleared once before the loop, so rows
		      		    		// from every substation build up in them for the whole run.
		      		    		DataSetSTDfile1.Clear();
		      		    		DataSetMPTfile1.Clear();
		      		    		DataSetReconcileEquip1.Clear();
		      		    		// The view's filter limits it to rows with A0 greater than 0. The
		      		    		// filter is set again after each substation and replaced near the
		      		    		// end by the null-A4 check.
		      		    		DataViewStd.RowFilter = "A0 > 0";

		      		    		// Each flag turns true only when its equipment type is checked and
		      		    		// its fill has run in at least one substation. The second-phase
		      		    		// steps after AddParentToStdTbl check these flags.
		      		    		bool ldrFlag = false;
		      		    		bool conFlag = false;
		      		    		bool cPhaseFlag = false;
		      		    		bool sPhaseFlag = false;
		      		    		bool rclFlag = false;
		      		    		bool fuseFlag = false;
		      		    		bool secFlag = false;
		      		    		bool ocdFlag = false;
		      		    		bool regFlag = false;
		      		    		bool capFlag = false;
		      		    		bool txfFlag = false;
		      		    		bool mergeFlag = false;

						          // mergeFlag records whether "Switches/Open Points" was checked.
						          // It controls both the second trace for switches inside the loop
						          // and the switch fix-up steps after it.
						          for (int i = 0; i <= equipArray.Length - 1; i++) {
						            if (equipArray[i] == "Switches/Open Points") {
						              mergeFlag = true;
						            }
						          }

						          // mSubTracker is a 1-based counter used only for the progress
						          // text. For example, with three IDs the label shows "Processing
						          // Substation 1 of 3", then 2, then 3.
						          mSubTracker = 1;
		      		    		Lbl_SubstationProgress.Visible = true;
						          for (int i = 0; i <= subOIDArray.Length - 1; i++) {
						            Lbl_SubstationProgress.Text = "[Processing Substation " + mSubTracker + " of " + subOIDArray.Length + "]";
						            Lbl_SubstationProgress.Refresh();
						            string vSubCol1Lyr = ParseOutLayerName(vSubSetup, 1);
						            string vSubCol2Lyr = ParseOutLayerName(vSubSetup, 2);
						            // Selecting just this one feature makes the next cursor return
						            // only this substation, which FillStdTblSub writes into the
						            // table using setup parts 1 and 2.
						            mdl_GIS_EA_Globals.SelectOneFeatByOID(subOIDArray[i], subLyr);
									  ESRI.ArcGIS.Geodatabase.IFeatureCursor pFCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(subLyr);
						    		    FillStdTblSub(pFCursor, vSubCol1Lyr, vSubCol2Lyr);
									  // Each cursor is released as a COM object once it has been
									  // read, so that ArcObjects cursors do not pile up across
									  // substations and layers.
									  if (System.Runtime.InteropServices.Marshal.IsComObject(pFCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(pFCursor);

									  // A second cursor on the same one-feature selection is
									  // needed here because the first one has already been read
									  // through and released. This cursor is kept until the end of
									  // the iteration.
									  ESRI.ArcGIS.Geodatabase.IFeatureCursor subSelCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(subLyr);
						    		    long[,] juncOIDArray = mdl_GIS_EA_Globals.SetJunctionFlagOnSelectedPoints(subSelCursor);
						    		    // The junction ID array is read as "flags were set" only
						    		    // when its first element is nonzero. Otherwise the user is
						    		    // told, and the method returns without the final table
						    		    // steps; the finally block still restores the cursor.
						    		    if ( Convert.ToBoolean(juncOIDArray[0, 0] != 0)) {
				    		    		    // The downstream trace with false leaves the traced
				    		    		    // features selected. Every equipment block below reads
				    		    		    // its layer through GetSelectedInCursor1, so these
				    		    		    // blocks must come after the trace and before the
				    		    		    // selection is cleared.
				    		    		    mdl_GIS_EA_Globals.TraceDownstream(juncOIDArray, false);
									  } else {
						    		    	Interaction.MsgBox("Junction flags could not be set.  Process terminated.", MsgBoxStyle.OkOnly, "Process Terminated");
						    		    	return;
									  }

						    		    if (!((pC1Setup == "") & (pC1Setup == " ") && Information.IsDBNull(pC1Setup))) {
						    			    // The fill runs once for each matching entry in
						    			    // equipArray. One checked entry means one read of this
						    			    // layer's traced selection for the current substation.
						    			    for (int j = 0; j <= equipArray.Length - 1; j++) {
						    				    if (equipArray[j] == "Primary Conductors (1)") {
						    					    string vP1Col1Lyr = ParseOutLayerName(pC1Setup, 1);
						    					    string vP1Col2Lyr = ParseOutLayerName(pC1Setup, 2);
									              ESRI.ArcGIS.Geodatabase.IFeatureCursor fCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(pc1Lyr);
						    					      FillStdTblPC1(fCursor, vP1Col1Lyr, vP1Col2Lyr);
									              if (System.Runtime.InteropServices.Marshal.IsComObject(fCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(fCursor);
									          }
						    			    }
						    		    }

						    		    if (!((pC2Setup == "") & (pC2Setup == " ") && Information.IsDBNull(pC2Setup))) {
						    			    for (int j = 0; j <= equipArray.Length - 1; j++) {
						    				    if (equipArray[j] == "Primary Conductors (2)") {
						    					    string vP2Col1Lyr = ParseOutLayerName(pC2Setup, 1);
						    					    string vP2Col2Lyr = ParseOutLayerName(pC2Setup, 2);
									              ESRI.ArcGIS.Geodatabase.IFeatureCursor fCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(pc2Lyr);
						    					      FillStdTblPC2(fCursor, vP2Col1Lyr, vP2Col2Lyr);
									              if (System.Runtime.InteropServices.Marshal.IsComObject(fCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(fCursor);
									          }
						    			    }
						    		    }


						    		    if (!((sC1Setup == "") & (sC1Setup == " ") && Information.IsDBNull(sC1Setup))) {
						    			    for (int j = 0; j <= equipArray.Length - 1; j++) {
						    				    if (equipArray[j] == "Secondary Conductors (1)") {
						    					    // Checking "Secondary Conductors (1)" sets
						    					    // sPhaseFlag, and "Secondary Conductors (2)" sets
						    					    // cPhaseFlag. Both are later passed, with ldrFlag,
						    					    // to the consumer-phase step.
						    					    sPhaseFlag = true;
						    					    string vS1Col1Lyr = ParseOutLayerName(sC1Setup, 1);
						    					    string vS1Col2Lyr = ParseOutLayerName(sC1Setup, 2);
									              ESRI.ArcGIS.Geodatabase.IFeatureCursor fCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(sc1Lyr);
						    					      FillStdTblSC1(fCursor, vS1Col1Lyr, vS1Col2Lyr);
									              if (System.Runtime.InteropServices.Marshal.IsComObject(fCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(fCursor);
									          }
						    			    }
						    		    }

						    		    if (!((sC2Setup == "") & (sC2Setup == " ") && Information.IsDBNull(sC2Setup))) {
						    			    for (int j = 0; j <= equipArray.Length - 1; j++) {
						    				    if (equipArray[j] == "Secondary Conductors (2)") {
						    					    cPhaseFlag = true;
						    					    string vS2Col1Lyr = ParseOutLayerName(sC2Setup, 1);
						    					    string vS2Col2Lyr = ParseOutLayerName(sC2Setup, 2);
									              ESRI.ArcGIS.Geodatabase.IFeatureCursor fCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(sc2Lyr);
						    					      FillStdTblSC2(fCursor, vS2Col1Lyr, vS2Col2Lyr);
									              if (System.Runtime.InteropServices.Marshal.IsComObject(fCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(fCursor);
									          }
						    			    }
						    		    }

						    		    if (!((lDRSetup == "") & (lDRSetup == " ") && Information.IsDBNull(lDRSetup))) {
						    			    for (int j = 0; j <= equipArray.Length - 1; j++) {
						    				    if (equipArray[j] == "Consumer Leaders") {
						    					    ldrFlag = true;
						    					    string vLdrCol1Lyr = ParseOutLayerName(lDRSetup, 1);
						    					    string vLdrCol2Lyr = ParseOutLayerName(lDRSetup, 2);
									              ESRI.ArcGIS.Geodatabase.IFeatureCursor fCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(ldrLyr);
						    					      FillStdTblLdr(fCursor, vLdrCol1Lyr, vLdrCol2Lyr);
									              if (System.Runtime.InteropServices.Marshal.IsComObject(fCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(fCursor);
									          }
						    			    }
						    		    }

						    		    if (!((rCLSetup == "") & (rCLSetup == " ") && Information.IsDBNull(rCLSetup))) {
						    			    for (int j = 0; j <= equipArray.Length - 1; j++) {
						    				    if (equipArray[j] == "Reclosers") {
						    					    rclFlag = true;
						    					    string vRclCol1Lyr = ParseOutLayerName(rCLSetup, 1);
						    					    string vRclCol2Lyr = ParseOutLayerName(rCLSetup, 2);
									              ESRI.ArcGIS.Geodatabase.IFeatureCursor fCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(rclLyr);
						    					      FillStdTblRcl(fCursor, vRclCol1Lyr, vRclCol2Lyr);
									              if (System.Runtime.InteropServices.Marshal.IsComObject(fCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(fCursor);
									          }
						    			    }
						    		    }

						    		    if (!((fUSESetup == "") & (fUSESetup == " ") && Information.IsDBNull(fUSESetup))) {
						    			    for (int j = 0; j <= equipArray.Length - 1; j++) {
						    				    if (equipArray[j] == "Fuses") {
						    			  		    fuseFlag = true;
						    					    string vFuseCol1Lyr = ParseOutLayerName(fUSESetup, 1);
						    					    string vFuseCol2Lyr = ParseOutLayerName(fUSESetup, 2);
									              ESRI.ArcGIS.Geodatabase.IFeatureCursor fCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(fuseLyr);
						    					      FillStdTblFuse(fCursor, vFuseCol1Lyr, vFuseCol2Lyr);
									              if (System.Runtime.InteropServices.Marshal.IsComObject(fCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(fCursor);
									          }
						    			    }
						    		    }

						    		    if (!((sECSetup == "") & (sECSetup == " ") && Information.IsDBNull(sECSetup))) {
						    			    for (int j = 0; j <= equipArray.Length - 1; j++) {
						    				    if (equipArray[j] == "Sectionalizers") {
						    					    secFlag = true;
						    					    string vSecCol1Lyr = ParseOutLayerName(sECSetup, 1);
						    					    string vSecCol2Lyr = ParseOutLayerName(sECSetup, 2);
									              ESRI.ArcGIS.Geodatabase.IFeatureCursor fCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(secLyr);
						    					      FillStdTblSec(fCursor, vSecCol1Lyr, vSecCol2Lyr);
									              if (System.Runtime.InteropServices.Marshal.IsComObject(fCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(fCursor);
									          }
						    			    }
						    		    }

						    		    if (!((oCDSetup == "") & (oCDSetup == " ") && Information.IsDBNull(oCDSetup))) {
						    			    for (int j = 0; j <= equipArray.Length - 1; j++) {
						    				    if (equipArray[j] == "Other Overcurrent Devices") {
						    					    ocdFlag = true;
						    					    string vOCDCol1Lyr = ParseOutLayerName(oCDSetup, 1);
						    					    string vOCDCol2Lyr = ParseOutLayerName(oCDSetup, 2);
									              ESRI.ArcGIS.Geodatabase.IFeatureCursor fCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(ocdLyr);
						    					      FillStdTblOCD(fCursor, vOCDCol1Lyr, vOCDCol2Lyr);
									              if (System.Runtime.InteropServices.Marshal.IsComObject(fCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(fCursor);
									          }
						    			    }
						    		    }

						    		    if (!((rEGSetup == "") & (rEGSetup == " ") && Information.IsDBNull(rEGSetup))) {
						    			    for (int j = 0; j <= equipArray.Length - 1; j++) {
						    				    if (equipArray[j] == "Regulators") {
						    					    regFlag = true;
						    					    string vRegCol1Lyr = ParseOutLayerName(rEGSetup, 1);
						    					    string vRegCol2Lyr = ParseOutLayerName(rEGSetup, 2);
									              ESRI.ArcGIS.Geodatabase.IFeatureCursor fCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(regLyr);
						    					      FillStdTblReg(fCursor, vRegCol1Lyr, vRegCol2Lyr);
									              if (System.Runtime.InteropServices.Marshal.IsComObject(fCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(fCursor);
									          }
						    			    }
						    		    }

						    		    if (!((cAPSetup == "") & (cAPSetup == " ") && Information.IsDBNull(cAPSetup))) {
						    			    for (int j = 0; j <= equipArray.Length - 1; j++) {
						    				    if (equipArray[j] == "Capacitors") {
						    				  	    capFlag = true;
						    					    string vCapCol1Lyr = ParseOutLayerName(cAPSetup, 1);
						    					    string vCapCol2Lyr = ParseOutLayerName(cAPSetup, 2);
									              ESRI.ArcGIS.Geodatabase.IFeatureCursor fCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(capLyr);
						    					      FillStdTblCap(fCursor, vCapCol1Lyr, vCapCol2Lyr);
									              if (System.Runtime.InteropServices.Marshal.IsComObject(fCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(fCursor);
									          }
						    			    }
						    		    }

						    		    if (!((tRNSetup == "") & (tRNSetup == " ") && Information.IsDBNull(tRNSetup))) {
						    			    for (int j = 0; j <= equipArray.Length - 1; j++) {
						    				    if (equipArray[j] == "Transformers") {
						    					    txfFlag = true;
						    					    string vXfmrCol1Lyr = ParseOutLayerName(tRNSetup, 1);
						    					    string vXfmrCol2Lyr = ParseOutLayerName(tRNSetup, 2);
									              ESRI.ArcGIS.Geodatabase.IFeatureCursor fCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(txfLyr);
						    					      FillStdTblXfmr(fCursor, vXfmrCol1Lyr, vXfmrCol2Lyr);
									              if (System.Runtime.InteropServices.Marshal.IsComObject(fCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(fCursor);
									          }
						    			    }
						    		    }

						    		    if (!((cNSetup == "") & (cNSetup == " ") && Information.IsDBNull(cNSetup))) {
						    			    for (int j = 0; j <= equipArray.Length - 1; j++) {
						    				    if (equipArray[j] == "Consumers") {
						    					    conFlag = true;
						    					    string vConCol1Lyr = ParseOutLayerName(cNSetup, 1);
						    					    string vConCol2Lyr = ParseOutLayerName(cNSetup, 2);
									              ESRI.ArcGIS.Geodatabase.IFeatureCursor fCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(conLyr);
						    					      FillStdTblCon(fCursor, vConCol1Lyr, vConCol2Lyr);
									              if (System.Runtime.InteropServices.Marshal.IsComObject(fCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(fCursor);
									          }
						    			    }
						    		    }

					                // Switches are read last. A second trace with true runs first,
					                // and the switch layer is then read from the selection that
					                // trace leaves, after every other layer has been read from the
					                // first trace's selection.
					                if (!((sWTSetup == "") & (sWTSetup == " ") && Information.IsDBNull(sWTSetup))) {
					                    if (mergeFlag) {
					                        mdl_GIS_EA_Globals.TraceDownstream(juncOIDArray, Convert.ToBoolean(true));
					                        string vSwitchCol1Lyr = ParseOutLayerName(sWTSetup, 1);
					                        string vSwitchCol2Lyr = ParseOutLayerName(sWTSetup, 2);
				                            ESRI.ArcGIS.Geodatabase.IFeatureCursor fCursor = (ESRI.ArcGIS.Geodatabase.IFeatureCursor)mdl_GIS_EA_Globals.GetSelectedInCursor1(swLyr);
					                            FillStdTblSwitch(fCursor, vSwitchCol1Lyr, vSwitchCol2Lyr);
				                            if (System.Runtime.InteropServices.Marshal.IsComObject(fCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(fCursor);
				                        }
					                }

						    		    // AddParentToStdTbl runs after all of this substation's
						    		    // rows are added. AcceptChanges then commits them before
						    		    // the phase steps below work on the table.
						    		    AddParentToStdTbl();
						    		    DataSetSTDfile1.AcceptChanges();

							        // The consumer-phase and conductor step runs only if consumers
							        // were filled. It is told whether leaders and the two
							        // secondary conductor sets were also filled, so it can use
							        // only tables that hold data.
							        if (!((cNSetup == "") & (cNSetup == " ") && Information.IsDBNull(cNSetup))) {
							            if (conFlag) {
							                PrepWorkForAddConPhaseAndReallocateCond(ldrFlag, sPhaseFlag, cPhaseFlag);
							            }
							        }

							        if (!((rCLSetup == "") & (rCLSetup == " ") && Information.IsDBNull(rCLSetup))) {
							            if (rclFlag) {
									      // Each checked device type then gets its upline phase,
									      // in this order: reclosers, fuses, sectionalizers, other
									      // overcurrent devices, regulators, capacitors,
									      // transformers and switches. Element 2 of its global
									      // array is passed with a short type tag.
									      AddUplinePhaseToDevice(mdl_GIS_EA_Globals.g_RclArray[2], "Rcl");
									}
							        }

							        if (!((fUSESetup == "") & (fUSESetup == " ") && Information.IsDBNull(fUSESetup))) {
							            if (fuseFlag) {
									      AddUplinePhaseToDevice(mdl_GIS_EA_Globals.g_FuseArray[2], "F");
						             }
							        }

							        if (!((sECSetup == "") & (sECSetup == " ") && Information.IsDBNull(sECSetup))) {
							            if (secFlag) {
									      AddUplinePhaseToDevice(mdl_GIS_EA_Globals.g_SecArray[2], "SEC");
									}
							        }

							        if (!((oCDSetup == "") & (oCDSetup == " ") && Information.IsDBNull(oCDSetup))) {
							            if (ocdFlag) {
									      AddUplinePhaseToDevice(mdl_GIS_EA_Globals.g_OCDArray[2], "OCD");
							            }
							        }

							        if (!((rEGSetup == "") & (rEGSetup == " ") && Information.IsDBNull(rEGSetup))) {
							            if (regFlag) {
									      AddUplinePhaseToDevice(mdl_GIS_EA_Globals.g_RegArray[2], "Reg");
									  }
							        }

							        if (!((cAPSetup == "") & (cAPSetup == " ") && Information.IsDBNull(cAPSetup))) {
							            if (capFlag) {
									      AddUplinePhaseToDevice(mdl_GIS_EA_Globals.g_CapArray[2], "Cap");
									  }
							        }

							        if (!((tRNSetup == "") & (tRNSetup == " ") && Information.IsDBNull(tRNSetup))) {
							            if (txfFlag) {
									      AddUplinePhaseToDevice(mdl_GIS_EA_Globals.g_XfmrArray[2], "Xfmr");
						                }
							        }

					                if (!((sWTSetup == "") & (sWTSetup == " ") && Information.IsDBNull(sWTSetup))) {
					                    if (mergeFlag) {
						               		AddUplinePhaseToDevice(mdl_GIS_EA_Globals.g_SwitchArray[2], "Sw");
						                }
					                }

						    		    // The consumer-to-primary compilation is an optional extra
						    		    // pass, run only when that checkbox is ticked.
						    		    if (Chk_ConToPC.Checked == Convert.ToBoolean(1)) {
						    		    	CompileConToPC();
						    		    }

						    		    // tbl_coords is cleared for each substation, unlike the
						    		    // other tables, which keep their rows for the whole run.
						    		    // The commits and the A0 filter reset then leave a clean
						    		    // state for the next substation.
						    		    DataSetSTDfile1.tbl_coords.Clear();
						    		    DataSetSTDfile1.AcceptChanges();
						    		    DataViewStd.RowFilter = "A0 > 0";
						    		    DataSetMPTfile1.AcceptChanges();
						    		    DataSetReconcileEquip1.AcceptChanges();
						    		    // Clearing the selection and flags here makes the next
						    		    // substation start its trace without this one's junction
						    		    // flags or traced features.
						    		    mdl_GIS_EA_Globals.ClearSelection();
						    		    mdl_GIS_EA_Globals.ClearFlags();
						    		    // The kept substation cursor is released only here, at the
						    		    // end of a successful iteration. The tracker then moves on
						    		    // for the next progress label.
						    		    if (System.Runtime.InteropServices.Marshal.IsComObject(subSelCursor)) System.Runtime.InteropServices.Marshal.ReleaseComObject(subSelCursor);
						    		    mSubTracker = mSubTracker + 1;
						    	      }
				              // Runs once all substations are done: this.Refresh repaints the form
				              // so the finishing message shows during the remaining table steps.
				              Lbl_SubstationProgress.Text = "[Substations Complete; Finishing Up...]";
				              this.Refresh();

						          // The switch fix-ups run only once, over the rows from all
						          // substations, and only when switches were checked. Switch data
						          // is changed before the switch phase fix.
						          if (mergeFlag) {
				                    ModifySwitchDataInStdTbl();
						              FixSwitchBsPhase();
						          }

						          // The model equipment table is filled first, then the map
						          // equipment table is filled from the finished STD table.
						          FillModelEquipTbl();
						          FillMapEquipFromStdTbl();

				                // Enabling Next and setting mCompileStdFlag mark the compile as
				                // finished. Setting mReconcileEquipFlag to false marks the
				                // reconcile step as not done for this new data.
				                WizardControl1.NextButtonEnabled = true;
				                mCompileStdFlag = Convert.ToBoolean(1);
				                mReconcileEquipFlag = Convert.ToBoolean(0);

						          // IsNull swaps a null A4 for the text 'Null Column', so the
						          // filter keeps exactly the rows whose A4 is null. If any remain,
						          // the report box and its button are shown.
						          DataViewStd.RowFilter = "Isnull(A4,'Null Column') = 'Null Column'";
				                if (DataViewStd.Count > 0) {
				                    Txt_CompileDataReport.Visible = true;
				                    Btn_MissingParents.Visible = true;
				                }

						          stopWatch.Stop();
						          // The stopwatch's hour, minute and second parts are formatted
						          // for display. For example, 75 seconds elapsed passes 0, 1 and
						          // 15 to FormatHMS.
						          string ts = FormatHMS(stopWatch.Elapsed.Hours, stopWatch.Elapsed.Minutes, stopWatch.Elapsed.Seconds);
						          Lbl_CompileTime.Text = "[Elapsed Time (hh:mm:ss) = " + ts + "]";
					    	      Lbl_SubstationProgress.Visible = false;

						          this.Cursor = Cursors.Arrow;
						          // A forced garbage collection runs after the many COM cursor
						          // releases, as the last step of a successful run.
						          System.GC.Collect();
					    	    }
				        }
				    }
				}
			} catch(Exception ex) {
				// Any exception stops the run at its current step and is shown with its full text.
				// Rows already added for earlier substations stay in the datasets.
				MessageBox.Show("Error: WriteSTDButton_Click " + '\r' + ex.ToString());
			} finally {
				// Restoring the cursor and repainting in finally covers the normal end, the early
				// return and the error path.
				this.Cursor = Cursors.Arrow;
      			this.Refresh();
			}
		}

	}
}
