/*
 * Assigns parent sections and phase values to the rows of a section table and moves conductor
 * values between columns, using three shared DataViews over DataSetSTDfile1: DataViewStd,
 * DataViewCoords and DataViewSwitches. Most methods replace the RowFilter and Sort of these views
 * before they search them, so a view's contents depend on which method ran last. AddParentToStdTbl
 * picks a parent for each coordinate row and copies it into column A4 of the matching Std row. The
 * phase methods then fill A3 from Con sections, upline PC/SC sections or the matching "-A" switch,
 * and they read the A4 values that were written earlier. Each method catches any exception and
 * shows it in a message box, so a failure stops that method partway through, keeps the edits
 * already made and reports nothing to the caller.
 */
using System;
using System.Data;
using System.Windows.Forms;
using ESRI.ArcGIS.ADF.CATIDs;
using UID = ESRI.ArcGIS.esriSystem.UID;

namespace SYBELIA
{
    public partial class frm_GIS_EA_Conversion
    {
        /// <summary>
        ///This function runs a dataview-based algorithm to set up parent-child relationships for the devices that
        ///we will be making data for.
        /// </summary>
        private void AddParentToStdTbl()
        {
            try
            {
                // ParentRows collects the candidate parents for one coordinate row. Array.Resize
                // grows it as candidates are found.
                System.Data.DataRow[] ParentRows = null;

                System.Data.DataRow[] ChildRows;

                // count rows of work
                Int32 numRows = DataSetSTDfile1.tbl_coords.Count;

                // loop through rows of data finding first row with parent record
                foreach (DataSetSTDfile.tbl_coordsRow table in DataSetSTDfile1.tbl_coords)
                {
                    System.Data.DataRow tblROW = table;
                    // Resetting to a single null slot for each coordinate row means ParentRows[0]
                    // != null below is true only when this row found a candidate. Without the
                    // reset, the previous row's candidates would be carried over.
                    Array.Resize(ref ParentRows, 1);
                    ParentRows[0] = null;

                    // Returns the tbl_STD rows linked to this coordinate row through the
                    // "tbl_coords_tbl_STD" relation. Only these rows can become its parent.
                    ChildRows = tblROW.GetChildRows("tbl_coords_tbl_STD");

                    Int32 numChildren = ChildRows.Length;
                    int nParentRows = 0;

                    for (int i = 0; i <= numChildren - 1; i++)
                    {
                        // Skips any related row whose A1 equals this row's own SectionName, so a
                        // section is never chosen as its own parent.
                        if (tblROW["SectionName"].ToString() != ChildRows[i]["A1"].ToString())
                        {
                            // Both sides are converted to double and compared exactly, with no
                            // tolerance. For example, FromPointY 1250.5 matches A7 "1250.5" but
                            // not A7 "1250.50001".
                            if (Convert.ToDouble(tblROW["FromPointY"]) == Convert.ToDouble(ChildRows[i]["A7"]))
                            {
                                // nParentRows starts at 0, so the first candidate overwrites the
                                // null slot without growing the array. Each later candidate adds
                                // one slot.
                                Array.Resize(ref ParentRows, nParentRows + 1);
                                ParentRows[nParentRows] = ChildRows[i];
                                nParentRows = nParentRows + 1;
                            }
                        }
                    }

                    // When no candidate passed both tests, slot 0 is still null and SectionParent
                    // keeps whatever value it had.
                    if (Convert.ToBoolean(ParentRows[0] != null))
                    {
                        System.Int32 nParents = ParentRows.Length;
                        // Candidates are tried in the order GetChildRows returned them. The first
                        // one a rule accepts becomes the parent.
                        if (nParents > 1)
                        {
                            // loop through parents to find the best ones
                            for (int m = 0; m <= nParents - 1; m++)
                            {
                                string DeviceType;

                                // for these devices, there is only one upline-section and its name is agiven in the device parent structure
                                DeviceType = ParentRows[m]["A1"].ToString();
                                // StrLike with CompareMethod.Binary is a case-sensitive wildcard
                                // match, so "F*" accepts any name that starts with a capital F.
                                // The Sw rule applies only when this coordinate row's own section
                                // is PC*.
                                if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(DeviceType, "Rcl*", Microsoft.VisualBasic.CompareMethod.Binary) ||
                                   Microsoft.VisualBasic.CompilerServices.StringType.StrLike(DeviceType, "F*", Microsoft.VisualBasic.CompareMethod.Binary) ||
                                   Microsoft.VisualBasic.CompilerServices.StringType.StrLike(DeviceType, "SEC*", Microsoft.VisualBasic.CompareMethod.Binary) ||
                                   Microsoft.VisualBasic.CompilerServices.StringType.StrLike(DeviceType, "OCD*", Microsoft.VisualBasic.CompareMethod.Binary) ||
                                   Microsoft.VisualBasic.CompilerServices.StringType.StrLike(DeviceType, "Reg*", Microsoft.VisualBasic.CompareMethod.Binary) ||
                                   Microsoft.VisualBasic.CompilerServices.StringType.StrLike(DeviceType, "Cap*", Microsoft.VisualBasic.CompareMethod.Binary) ||
                                   (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(DeviceType, "Sw*", Microsoft.VisualBasic.CompareMethod.Binary) &&
                                   Microsoft.VisualBasic.CompilerServices.StringType.StrLike(tblROW["SectionName"].ToString(), "PC*", Microsoft.VisualBasic.CompareMethod.Binary)))
                                {
                                    // update parent in the database
                                    tblROW.BeginEdit();
                                    tblROW["SectionParent"] = ParentRows[m]["A1"];
                                    tblROW.EndEdit();
                                    // Leaving the m loop here stops the remaining candidates from
                                    // overwriting the chosen parent.
                                    break;
                                }
                                else
                                {
                                    // An Xfmr candidate is taken directly only for Ldr or SC
                                    // sections. For a PC section the code searches all candidates
                                    // for a PC one instead. For any other section, this candidate
                                    // is passed over and the next m is tried.
                                    if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(DeviceType, "Xfmr*", Microsoft.VisualBasic.CompareMethod.Binary))
                                    {
                                        if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(tblROW["SectionName"].ToString(), "Ldr*", Microsoft.VisualBasic.CompareMethod.Binary) ||
                                           Microsoft.VisualBasic.CompilerServices.StringType.StrLike(tblROW["SectionName"].ToString(), "SC*", Microsoft.VisualBasic.CompareMethod.Binary))
                                        {
                                            // update parent in the database
                                            tblROW.BeginEdit();
                                            tblROW["SectionParent"] = ParentRows[m]["A1"];
                                            tblROW.EndEdit();
                                            break;
                                        }
                                        else
                                        {
                                            if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(tblROW["SectionName"].ToString(), "PC*", Microsoft.VisualBasic.CompareMethod.Binary))
                                            {
                                                // The scan starts at index 0, not at m, so a PC
                                                // candidate that comes before the current Xfmr
                                                // candidate can still be chosen.
                                                for (int n = 0; n <= nParents - 1; n++)
                                                {
                                                    if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(ParentRows[n]["A1"].ToString(), "PC*", Microsoft.VisualBasic.CompareMethod.Binary))
                                                    {
                                                        // update parent in the database
                                                        tblROW.BeginEdit();
                                                        tblROW["SectionParent"] = ParentRows[n]["A1"];
                                                        tblROW.EndEdit();
                                                        // The break below only exits the inner loop, so m is
                                                        // pushed to the last index to make the outer loop
                                                        // end after its increment. For example, with
                                                        // nParents 3, m becomes 2, then 3, and the loop
                                                        // stops. If no PC candidate exists, m is not changed
                                                        // and the outer loop goes on.
                                                        m = nParents - 1;
                                                        break;
                                                    }
                                                }
                                            }
                                        }
                                    }
                                    else
                                    {
                                        // For a Con candidate, the first candidate whose name
                                        // starts with PC, SC or Con wins. This can be the Con
                                        // candidate itself.
                                        if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(DeviceType, "Con*", Microsoft.VisualBasic.CompareMethod.Binary))
                                        {
                                            for (int q = 0; q <= nParents - 1; q++)
                                            {
                                                if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(ParentRows[q]["A1"].ToString(), "PC*", Microsoft.VisualBasic.CompareMethod.Binary) ||
                                                   Microsoft.VisualBasic.CompilerServices.StringType.StrLike(ParentRows[q]["A1"].ToString(), "SC*", Microsoft.VisualBasic.CompareMethod.Binary) ||
                                                   Microsoft.VisualBasic.CompilerServices.StringType.StrLike(ParentRows[q]["A1"].ToString(), "Con*", Microsoft.VisualBasic.CompareMethod.Binary))
                                                {
                                                    // update parent in the database
                                                    tblROW.BeginEdit();
                                                    tblROW["SectionParent"] = ParentRows[q]["A1"];
                                                    tblROW.EndEdit();
                                                    m = nParents - 1;
                                                    break;
                                                }
                                            }
                                        }
                                        else
                                        {
                                            // An SC candidate matters only for a PC section. Then
                                            // the first PC candidate in the list is taken, and the
                                            // outer loop is ended in the same way.
                                            if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(DeviceType, "SC*", Microsoft.VisualBasic.CompareMethod.Binary))
                                            {
                                                if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(tblROW["SectionName"].ToString(), "PC*", Microsoft.VisualBasic.CompareMethod.Binary))
                                                {
                                                    for (int r = 0; r <= nParents - 1; r++)
                                                    {
                                                        if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(ParentRows[r]["A1"].ToString(), "PC*", Microsoft.VisualBasic.CompareMethod.Binary))
                                                        {
                                                            // update parent in the database
                                                            tblROW.BeginEdit();
                                                            tblROW["SectionParent"] = ParentRows[r]["A1"];
                                                            tblROW.EndEdit();
                                                            m = nParents - 1;
                                                            break;
                                                        }
                                                    }
                                                }
                                            }
                                            else
                                            {
                                                // Candidates of any other type are considered only
                                                // when this coordinate row is itself a switch
                                                // section (Sw*).
                                                if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(tblROW["SectionName"].ToString(), "Sw*", Microsoft.VisualBasic.CompareMethod.Binary))
                                                {
                                                    // Exactly two candidates selects this branch. Any
                                                    // larger count goes to the else branch below.
                                                    if (nParents == 2) 
  //this is the special case for these rows of parent data. At this point we know that our row of data is a switch-pc section. Parent will be a section or PC. 
                                                    {
    // ===================This is the REGULAR switch-PC case =========================
                                                        DataViewSwitches.Sort = "X11";
                                                        // Find needs the X11 sort set just above. It returns
                                                        // -1 when no switch row has this section name in
                                                        // X11, and then nothing is changed for this
                                                        // candidate.
                                                        System.Int32 foundX11Row = DataViewSwitches.Find(tblROW["SectionName"]);
                                                        if (foundX11Row != -1)
                                                        {
                                                            // this data row has its children already listed.
                                                            System.Data.DataRowView dvrSwitches = DataViewSwitches[foundX11Row];
                                                            // A0 is compared as an integer with mSubTracker, so
                                                            // only switch rows of the current group are handled
                                                            // here.
                                                            if (Convert.ToInt32(dvrSwitches["A0"]) == mSubTracker)
                                                            {
                                                                // this is a unique switch for a subtransmission job
                                                                if (dvrSwitches["X9"].ToString() == "O")
                                                                { //special case for air gap
                                                                    // update parent in the database because according to GIS, parent of of-switch is the PC-switch
                                                                    tblROW.BeginEdit();
                                                                    // The first candidate becomes this section's parent.
                                                                    // The second candidate becomes the parent (A4) of
                                                                    // the row added below.
                                                                    tblROW["SectionParent"] = ParentRows[0]["A1"];
                                                                    tblROW.EndEdit();

                                                                    // insert two rows of OF switch data into Std table
                                                                    System.Data.DataRowView drvStdTbl = DataViewStd.AddNew();

                                                                    drvStdTbl["A0"] = dvrSwitches["A0"];        //groupName
                                                                    drvStdTbl["A1"] = dvrSwitches["A1"];        //sectionName;
                                                                    drvStdTbl["A2"] = dvrSwitches["A2"];        //section order on circuit = 2
                                                                    drvStdTbl["A3"] = dvrSwitches["A3"];        //sectionPhase;
                                                                    // A4 is the only column that does not come from the
                                                                    // switch row.
                                                                    drvStdTbl["A4"] = ParentRows[1]["A1"];         //SectionParent;
                                                                    drvStdTbl["A5"] = dvrSwitches["A5"];        //EquipmentID1;
                                                                    drvStdTbl["A6"] = dvrSwitches["A6"];        //EquipmentID2;
                                                                    drvStdTbl["A7"] = dvrSwitches["A7"];        //OtherInfo1;
                                                                    drvStdTbl["A8"] = dvrSwitches["A8"];        //OtherInfo2
                                                                    drvStdTbl["X9"] = dvrSwitches["X9"];        //Schematic;
                                                                    drvStdTbl["X10"] = dvrSwitches["X10"];      //SchematicOrder;
                                                                    drvStdTbl["X11"] = dvrSwitches["X11"];      //ParentSectionIdentifier

                                                                    // EndEdit commits the AddNew row to the underlying
                                                                    // table.
                                                                    drvStdTbl.EndEdit();

                                                                    // Deleting the switch row means a later coordinate
                                                                    // row with the same name cannot find it and add a
                                                                    // second Std row.
                                                                    DataViewSwitches.Delete(foundX11Row);
                                                                    break;
                                                                }
                                                            }
                                                        }
                                                    }
                                                    else
                                                    {
                                                        // ===================This is the UNUSUAL switch-PC case =========================
                                                        if (nParents > 1)
                                                        {
                                                            // This branch handles three or more candidates, and
                                                            // only for switch names that end in "-B".
                                                            string SwitchPCName = tblROW["SectionName"].ToString();
                                                            // the switch-pc ID ends in "-B"
                                                            if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(SwitchPCName, "*-B", Microsoft.VisualBasic.CompareMethod.Binary))
                                                            {
                                                                // Sorting on X11 lets Find match this section name
                                                                // against X11. The search is limited by whatever
                                                                // RowFilter DataViewStd has at this point.
                                                                DataViewStd.Sort = "X11";
                                                                Int32 foundRow = DataViewStd.Find(tblROW["SectionName"]);
                                                                if (foundRow != -1)
                                                                {
                                                                    System.Data.DataRowView dvRow = DataViewStd[foundRow];
                                                                    // The candidate is accepted only when its A1 differs
                                                                    // from both the A1 and the A4 of the Std row found.
                                                                    // The first candidate that passes wins. If no Std
                                                                    // row is found, this branch sets no parent.
                                                                    if ((ParentRows[m]["A1"].ToString() != dvRow["A1"].ToString())
                                                                        && (ParentRows[m]["A1"].ToString() != dvRow["A4"].ToString()))
                                                                    {
                                                                        // update parent in the database
                                                                        tblROW.BeginEdit();
                                                                        tblROW["SectionParent"] = ParentRows[m]["A1"];
                                                                        tblROW.EndEdit();
                                                                        break;
                                                                    }
                                                                }
                                                            }
                                                        }
                                                    }
                                                }
                                            }
                                        }
                                    }
                                }
                            }
                        }
                        else
                        {
                            // A single candidate needs no type rules and is used directly.
                            if (nParents == 1)
                            {
                                // update parent in the database
                                tblROW.BeginEdit();
                                tblROW["SectionParent"] = ParentRows[0]["A1"];
                                tblROW.EndEdit();
                            }
                        }
                    }
                }
                //send new parents to the datagridview and update that table.

                // filter data to be for a single circuit
                DataViewStd.RowFilter = "A0 = " + "'" + mSubTracker + "'";
                // The A1 sort keys Find on section names. The filter set just above limits updates
                // to group mSubTracker, so a row with the same name in another group is left
                // alone.
                DataViewStd.Sort = "A1";

                // Uses whatever filter and sort DataViewCoords already has. Each coordinate row
                // whose SectionName matches an A1 copies its SectionParent into A4. Find returns
                // one index, so only one Std row is updated even if several share the name.
                // Coordinate rows with no match are skipped.
                foreach (System.Data.DataRowView rCoords in DataViewCoords)
                {
                    System.Int32 rowOfStd = DataViewStd.Find(rCoords["SectionName"]);
                    if (rowOfStd >= 0)
                    {
                        System.Data.DataRowView dvRowOfStd = DataViewStd[rowOfStd];
                        // udpate record
                        dvRowOfStd.BeginEdit();
                        dvRowOfStd["A4"] = rCoords["SectionParent"];
                        dvRowOfStd.EndEdit();
                    }
                }
            }
            catch (Exception ex)
            {
                // Rows edited before the exception keep their changes. Rows after it are not
                // processed.
                System.Windows.Forms.MessageBox.Show("Error: AddParentToStdTbl " + ex.Message);
            }
        }

        /// <summary>
        /// This function runs after the conversion, which allows us to concentrate on the tricky part of 
        /// SC1 and SC2 to fix the PhaseDesignation for Section-Transfers.
        /// </summary>
        /// <param name="ConLdrChecked"></param>
        /// <param name="SecCon1Checked"></param>
        /// <param name="SecCon2Checked"></param>
        private void PrepWorkForAddConPhaseAndReallocateCond(System.Boolean ConLdrChecked, System.Boolean SecCon1Checked, System.Boolean SecCon2Checked)
        {
            try
            {
                // Each flag stays false when its checkbox is unchecked, when its setup field is
                // absent, or when the field holds any other text.
                System.Boolean LdrScenarioRequired = false;
                System.Boolean SC1ScenarioRequired = false;
                System.Boolean SC2ScenarioRequired = false;

                // Ldr-SC1-SC2 as temporaries
                string mssaveTemp;
                bool GISCircThereAndNotEmpty;

                // set ConLdrCheckbox boolean from Setupfile

                if (ConLdrChecked)
                {
                    // The Ldr setting is read from index 2 of g_LdrArray, while both SC settings
                    // are read from index 3 of their arrays.
                    mssaveTemp = GetSetupValue(mdl_GIS_EA_Globals.g_LdrArray[2]); 
                    GISCircThereAndNotEmpty = GetSetupIsField(mdl_GIS_EA_Globals.g_LdrArray[2]);

                    // Both tests are needed: the setup field must exist, and its value must equal
                    // the Con placeholder exactly, with case-sensitive string equality.
                    if (GISCircThereAndNotEmpty)
                    {
                        if (mssaveTemp == "*** Con Section Phase Configuration ***")
                        {
                            LdrScenarioRequired = true;
                        }
                    }
                }

                // set SC1var Checkbox boolean from Setupfile
                if (SecCon1Checked)
                {
                    mssaveTemp = GetSetupValue(mdl_GIS_EA_Globals.g_SC1Array[3]);
                    GISCircThereAndNotEmpty = GetSetupIsField(mdl_GIS_EA_Globals.g_SC1Array[3]);

                    if (GISCircThereAndNotEmpty)
                    {
                        if (mssaveTemp == "*** Con Section Phase Configuration ***")
                        {
                            SC1ScenarioRequired = true;
                        }
                    }
                }
                // set SC2var Checkbox boolean from Setupfile
                if (SecCon2Checked)
                {
                    mssaveTemp = GetSetupValue(mdl_GIS_EA_Globals.g_SC2Array[3]); 
                    GISCircThereAndNotEmpty = GetSetupIsField(mdl_GIS_EA_Globals.g_SC2Array[3]);

                    if (GISCircThereAndNotEmpty) 
                    {
                        if (mssaveTemp == "*** Con Section Phase Configuration ***")
                        {
                            SC2ScenarioRequired = true;
                        }
                    }
                }

                // The three flags map to scenario numbers 1 to 7. For example, Ldr true, SC1 false
                // and SC2 true gives 3. When all three are false, no branch matches and
                // AddConPhaseToLdrorSC is not called.
                if (LdrScenarioRequired && SC1ScenarioRequired && SC2ScenarioRequired)
                {
                    AddConPhaseToLdrorSC(1);
                }
                else if (LdrScenarioRequired && SC1ScenarioRequired && !SC2ScenarioRequired)
                {
                    AddConPhaseToLdrorSC(2);
                }
                else if (LdrScenarioRequired && !SC1ScenarioRequired && SC2ScenarioRequired)
                {
                    AddConPhaseToLdrorSC(3);
                }
                else if (LdrScenarioRequired && !SC1ScenarioRequired && !SC2ScenarioRequired)
                {
                    AddConPhaseToLdrorSC(4);
                }
                else if (!LdrScenarioRequired && SC1ScenarioRequired && SC2ScenarioRequired)
                {
                    AddConPhaseToLdrorSC(5);
                }
                else if (!LdrScenarioRequired && SC1ScenarioRequired && !SC2ScenarioRequired)
                {
                    AddConPhaseToLdrorSC(6);
                }
                else if (!LdrScenarioRequired && !SC1ScenarioRequired && SC2ScenarioRequired)
                {
                    AddConPhaseToLdrorSC(7);
                }
            }
            catch (Exception ex)
            {
                System.Windows.Forms.MessageBox.Show("Error: PrepWorkForAddConPhaseAndReallocateCond " + ex.Message);
            }
        }

        /// <summary>
        /// This function sets the phase of the Ldr and SC sections of the job from the Con section they feed,
        /// then resolves the remaining "*** Con Section Phase Configuration ***" phases.
        /// </summary>
        /// <param name="Scenario"></param>
        private void AddConPhaseToLdrorSC(Int32 Scenario)
        {
            try
            {
                // The base filter limits rows to group mSubTracker. It ends in " AND ", so every
                // valid scenario appends a clause before the filter is used.
                string MyFilter = "A0 = " + "'" + mSubTracker + "' AND " ;

                System.Data.DataRowView drv;
                System.Data.DataRowView[] drxfmr;
                System.Int32 foundRow, nXfmrs, nCXfmr;

                switch (Scenario)
                {
                    case 1:
                        // 'SC*' matches SC1 and SC2 names and any other name that begins with SC.
                        MyFilter = MyFilter + "(A1 Like 'Ldr*' OR A1 Like 'SC*')"; // Ldr(s), SC1 and SC2
                        break;
                    case 2:
                        MyFilter = MyFilter + "(A1 Like 'Ldr*' OR A1 Like 'SC1*')"; // Ldr(s) and SC1
                        break;
                    case 3:
                        MyFilter = MyFilter + "(A1 Like 'Ldr*' OR A1 Like 'SC2*')"; // Ldr(s) and SC2
                        break;
                    case 4:
                        MyFilter = MyFilter + "A1 Like 'Ldr*'"; // Ldr(s)
                        break;
                    case 5:
                        MyFilter = MyFilter + "A1 Like 'SC*'"; // SC1 and SC2
                        break;
                    case 6:
                        MyFilter = MyFilter + "A1 Like 'SC1*'"; // SC1
                        break;
                    case 7:
                        MyFilter = MyFilter + "A1 Like 'SC2*'"; // SC2
                        break;
                    // Any scenario outside 1 to 7 returns before DataViewStd's filter or sort is
                    // changed.
                    default:
                        return;
                }

                DataViewStd.RowFilter = MyFilter;
                // Sorting on SectionParent makes FindRows below search by parent name.
                DataViewCoords.Sort = "SectionParent";

                foreach (System.Data.DataRowView dv in DataViewStd)
                {
                    // find all rows in DataViewCoords which are xfmr owned and have the same parent
                    drxfmr = DataViewCoords.FindRows(dv["A1"]);
                    nXfmrs = drxfmr.Length;
                    if (nXfmrs > 0)
                    {
                        for (nCXfmr = 0; nCXfmr <= nXfmrs - 1; nCXfmr++)
                        {
                            // The first child whose SectionName starts with Con supplies its
                            // ConPhase to A3. If no child is a Con section, A3 keeps its value,
                            // which may be the placeholder.
                            if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(drxfmr[nCXfmr]["SectionName"].ToString(), "Con*", Microsoft.VisualBasic.CompareMethod.Binary))
                            {
                                dv.BeginEdit();
                                dv["A3"] = drxfmr[nCXfmr]["ConPhase"];
                                dv.EndEdit();
                                break;
                            }
                        }
                    }
                }

                // The view is sorted on A3 so Find can check whether any placeholder phase remains
                // in the filtered rows.
                DataViewStd.Sort = "A3";

                // -1 means no row in the current filter still holds the placeholder, so the while
                // loop is skipped.
                foundRow = DataViewStd.Find("*** Con Section Phase Configuration ***");

                // while there are still rows with "*** Con Section Phase Configuration ***" in A3
                while (foundRow >= 0)
                {
                    // Each pass visits every filtered row and rewrites only those that still hold
                    // the placeholder.
                    foreach (System.Data.DataRowView dv in DataViewStd)
                    {
                        if (dv["A3"].ToString() == "*** Con Section Phase Configuration ***")
                        {
                            // Sorting on A4 makes Find look for a row whose A4 equals this row's
                            // A1, and that row's A3 is copied. If that row also still holds the
                            // placeholder, the placeholder is copied, and a later pass of the
                            // while loop has to resolve it.
                            DataViewStd.Sort = "A4";
                            Int32 foundRow2 = DataViewStd.Find(dv["A1"]);
                            if (foundRow2 >= 0)
                            {
                                System.Data.DataRowView dvrParent = DataViewStd[foundRow2];
                                // update record
                                dv.BeginEdit();
                                dv["A3"] = dvrParent["A3"];
                                dv.EndEdit();
                            }
                            else
                            {
                                // no parent found, set phase to CBA phase (= 7)
                                dv.BeginEdit();
                                dv["A3"] = "7";
                                dv.EndEdit();
                            }
                        }
                    }

                    // The search is repeated after each pass. The loop ends only when no filtered
                    // row holds the placeholder.
                    DataViewStd.Sort = "A3";
                    foundRow = DataViewStd.Find("*** Con Section Phase Configuration ***");
                }

            }
            catch (Exception ex)
            {
                System.Windows.Forms.MessageBox.Show("Error: AddConPhaseToLdrorSC " + ex.Message);
            }
        }

        /// <summary>
        /// This function selects the Ldr or SC sections of the job and reassigns 
        /// the conductor designation based on their Phase designation
        /// </summary>
        // CONDTYPE: 1 = Ldr, 2 = SC1, 3 = SC2

        private void ReallocateSCorLdrCondDesc(int CONDTYPE, bool BPHASE, bool CPHASE, bool NEUTRAL)
        {
            try
            {
                // Nothing is filtered or edited unless at least one of the three flags is set.
                if (BPHASE | CPHASE | NEUTRAL)
                {

                    // Limits the rows to group mSubTracker. The switch below appends a
                    // section-name clause, and an unknown CONDTYPE returns before the view is
                    // touched.
                    string MyFilter = "A0 = " + "'" + mSubTracker + "' AND ";

                    switch (CONDTYPE)
                    {
                        case 1:
                            MyFilter = MyFilter + "A1 Like 'Ldr*'";
                            break;
                        case 2:
                            MyFilter = MyFilter + "A1 Like 'SC1*'";
                            break;
                        case 3:
                            MyFilter = MyFilter + "A1 Like 'SC2*'";
                            break;
                        default:
                            return;
                    }

                    DataViewStd.RowFilter = MyFilter;

                    foreach (System.Data.DataRowView drv in DataViewStd)
                    {
                        string secPhase = drv["A3"].ToString();
                        // Only a value whose first character is an uppercase A, B or C is
                        // converted with PhaseLetterToNumber. Numeric codes and all other values
                        // pass through unchanged.
                        if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(secPhase, "[A-C]*", Microsoft.VisualBasic.CompareMethod.Binary))
                        {
                            secPhase = mdl_GIS_EA_Globals.PhaseLetterToNumber(secPhase); // convert letter to numeric value
                        }

                        // The value is read before X9 can be cleared below, so it can still be
                        // copied into X10, X11 and X12.
                        string oldConductor = drv["X9"].ToString(); // this is from X9
                        drv.BeginEdit();

                        // X9 keeps its value only for codes 1, 4, 5 and 7. Any other code,
                        // including an unrecognised one, clears it. For example, code 6 with
                        // BPHASE and CPHASE set clears X9 and copies the old value into both X10
                        // and X11.
                        if (!(secPhase == "1" | secPhase == "4" | secPhase == "5" | secPhase == "7"))
                        {
                            drv["X9"] = "";
                        }

                        // X10 is written only for codes 2, 4, 6 and 7, and only when BPHASE is
                        // set. Otherwise it keeps its current value.
                        if (secPhase == "2" | secPhase == "4" | secPhase == "6" | secPhase == "7")
                        {
                            if (BPHASE)
                            {
                                drv["X10"] = oldConductor;
                            }
                        }

                        // X11 is written only for codes 3, 5, 6 and 7, and only when CPHASE is
                        // set.
                        if (secPhase == "3" | secPhase == "5" | secPhase == "6" | secPhase == "7")
                        {
                            if (CPHASE)
                            {
                                drv["X11"] = oldConductor;
                            }
                        }

                        // The X12 copy depends on A2 being "1", not on the phase code.
                        if (drv["A2"].ToString() == "1")
                        {
                            if (NEUTRAL)
                            {
                                drv["X12"] = oldConductor;
                            }
                        }

                        // record done
                        drv.EndEdit();
                    }
                }

            }
            catch (Exception ex)
            {
                System.Windows.Forms.MessageBox.Show("Error: ReallocateSCorLdrCondDesc " + ex.Message);
            }
        }


        /// <summary>
        /// For rows of group mSubTracker whose A1 starts with DevicePrefix, copies A3 from the PC
        /// or SC row named in their A4. This runs only when the setup field for SetupConstant
        /// exists and holds the upline placeholder. It makes a single pass in A1 order, so each
        /// parent's A3 must already be set when this runs.
        /// </summary>
        private void AddUplinePhaseToDevice(string SetupConstant, string DevicePrefix)
        {
            try
            {
                // this is the upline device

                string saveTemp;
                bool GISCircThereAndNotEmpty;

                saveTemp = GetSetupValue(SetupConstant);
                GISCircThereAndNotEmpty = GetSetupIsField(SetupConstant);

                if (GISCircThereAndNotEmpty)
                {
                    if (saveTemp == "*** Upline Section Phase Configuration ***")
                    {

                        System.Data.DataRowView drv;
                        Int32 foundRow;
                        System.Data.DataRowView drvPhase;

                        // Replaces any earlier filter so the lookups below stay within the current
                        // group. The A1 sort is what Find searches on.
                        DataViewStd.RowFilter = "A0 = " + "'" + mSubTracker + "'";
                        DataViewStd.Sort = "A1";

                        foreach (System.Data.DataRowView dv in DataViewStd)
                        {
                            if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(dv["A1"].ToString(), DevicePrefix + "*", Microsoft.VisualBasic.CompareMethod.Binary))
                            {
                                // Skips rows whose A4 is empty, a single space or DBNull, because
                                // they name no parent to read a phase from.
                                if (dv["A4"].ToString() != "" && dv["A4"].ToString() != " " && Microsoft.VisualBasic.Information.IsDBNull(dv["A4"]) == false)
                                {

                                    if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(dv["A4"].ToString(), "PC*", Microsoft.VisualBasic.CompareMethod.Binary) ||
                                       Microsoft.VisualBasic.CompilerServices.StringType.StrLike(dv["A4"].ToString(), "SC*", Microsoft.VisualBasic.CompareMethod.Binary))
                                    {
                                        // A parent outside the current group, or one missing from
                                        // the table, gives -1, and the device's A3 is left
                                        // unchanged.
                                        foundRow = DataViewStd.Find(dv["A4"]); // This is a Job-specific search of the sectionName (A1)
                                        if (foundRow >= 0)
                                        {
                                            //we found the parent of this device
                                            drvPhase = DataViewStd[foundRow];
                                            // update phase record
                                            dv.BeginEdit();
                                            dv["A3"] = drvPhase["A3"];
                                            dv.EndEdit();
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                System.Windows.Forms.MessageBox.Show("Error: AddUplinePhaseToDevice " + ex.Message);
            }
        }

        /// <summary>
        /// Renames every A4 that starts with Sw so that its last character becomes "B", then
        /// appends every row of tbl_Switches to the Std table. Neither step filters on group A0, so
        /// rows of all groups are affected.
        /// </summary>
        private void ModifySwitchDataInStdTbl()
        {
            try
            {
                // Replaces any group filter that was set earlier, so every row whose A4 starts
                // with Sw is included.
                DataViewStd.RowFilter = "A4 Like 'Sw*'";

                foreach (System.Data.DataRowView dvrSwitch in DataViewStd)

                {
                    System.Int32 nChars;

                    nChars = Microsoft.VisualBasic.Strings.Len(dvrSwitch["A4"]);

                    // Drops only the last character. For example, "Sw12-A" becomes "Sw12-B", and a
                    // name that already ends in B stays the same. The result still starts with Sw,
                    // so the row remains in the filter.
                    var PrefixName = Microsoft.VisualBasic.Strings.Left(dvrSwitch["A4"].ToString(), nChars - 1);
                    var MyCode = PrefixName + "B";

                    dvrSwitch.BeginEdit();
                    dvrSwitch["A4"] = MyCode;
                    dvrSwitch.EndEdit();
                }

                // Every row of tbl_Switches is copied as stored, including its own A4, with no
                // check on group or on duplicates already in the Std table.
                foreach (DataSetSTDfile.tbl_SwitchesRow table in DataSetSTDfile1.tbl_Switches)
                {
                    System.Data.DataRow tblROW = table;

                    System.Data.DataRowView drvStdTbl = DataViewStd.AddNew();
                    drvStdTbl["A0"] = tblROW["A0"];
                    drvStdTbl["A1"] = tblROW["A1"];
                    drvStdTbl["A2"] = tblROW["A2"];
                    drvStdTbl["A3"] = tblROW["A3"];
                    drvStdTbl["A4"] = tblROW["A4"];
                    drvStdTbl["A5"] = tblROW["A5"];
                    drvStdTbl["A6"] = tblROW["A6"];
                    drvStdTbl["A7"] = tblROW["A7"];
                    drvStdTbl["A8"] = tblROW["A8"];
                    drvStdTbl["X9"] = tblROW["X9"];
                    drvStdTbl["X10"] = tblROW["X10"];
                    drvStdTbl["X11"] = tblROW["X11"];
                    // Commits the new row to the table behind DataViewStd.
                    drvStdTbl.EndEdit();

                }
            }
            catch (Exception ex)
            {
                System.Windows.Forms.MessageBox.Show("Error: ModifySwitchDataInStdTbl " + ex.Message);
            }
        }

        /// <summary>
        /// For each switch row ending in "-B" that has a real phase, copies A3 from the row with
        /// the same name ending in "-A". Rows in the placeholder state are left for other steps.
        /// </summary>
        private void FixSwitchBsPhase()
        {
            try
            {
                // This filter has no A0 term, so switch rows of every group are processed. The A1
                // sort is used by Find below.
                DataViewStd.RowFilter = "A1 Like 'Sw*'";
                DataViewStd.Sort = "A1";

                foreach (System.Data.DataRowView dv in DataViewStd)
                {
                    // A B-side row is updated only when its A3 is not blank, not a single space
                    // and not the upline placeholder.
                    if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(dv["A1"].ToString(), "*-B", Microsoft.VisualBasic.CompareMethod.Binary) &&
                       (dv["A3"].ToString() != "" && dv["A3"].ToString() != " ") && dv["A3"].ToString() != "*** Upline Section Phase Configuration ***")
                    {
                        System.Int32 nChars;
                        System.Data.DataRowView drv;
                        System.Int32 foundRow;

                        nChars = Microsoft.VisualBasic.Strings.Len(dv["A1"]);
                        // Only the last character is replaced. For example, "Sw7-B" looks up
                        // "Sw7-A". If no such row exists in the filtered view, the B row keeps its
                        // phase.
                        var PrefixName = Microsoft.VisualBasic.Strings.Left(dv["A1"].ToString(), nChars - 1);
                        var MyCode = PrefixName + "A";
                        foundRow = DataViewStd.Find(MyCode);
                        if (foundRow >= 0)
                        {
                            drv = DataViewStd[foundRow];
                            dv.BeginEdit();
                            dv["A3"] = drv["A3"];
                            dv.EndEdit();
                        }
                    }
                }
            }

            catch (Exception ex)
            {
                System.Windows.Forms.MessageBox.Show("Error: FixSwitchBsPhase " + ex.Message);
            }
        }

        /// <summary>
        /// Saves the selected index to the settings at once on every change. mXYTolerance is the
        /// index plus one, so index 0 gives 1 and index 3 gives 4.
        /// </summary>
        private void CB_XYTolerance_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            My.Settings.Default.XYTOLERANCE = CB_XYTolerance.SelectedIndex;
            mXYTolerance = CB_XYTolerance.SelectedIndex + 1;
            My.Settings.Default.Save();
        }

        // ========================================================================
        // * Function Name   : FormatHMS
        // *
        // *
        // * Parameters
        // * ==========
        // * Hour      -  Any valid Integer Value(0-23)
        // * Minute    -  Any valid Integer Value(0-59)
        // * Second    -  Any valid Integer Value(0-59)
        // *
        // ==========================================================================

        private string FormatHMS(int Hour, int Minute, int Second)
        {

            try
            {
                string RestVal, Hh, Mn, Ss;
                // Each part below 10 gets a leading zero. Values of 10 or more are printed as they
                // are, so (9, 5, 30) gives "09:05:30" and an hour of 100 gives "100".
                if (Hour < 10)
                {
                    Hh = "0" + Hour.ToString();
                }
                else
                {
                    Hh = Hour.ToString();
                }

                if (Minute < 10)
                {
                    Mn = "0" + Minute.ToString();
                }
                else
                {
                    Mn = Minute.ToString();
                }

                if (Second < 10)
                {
                    Ss = "0" + Second.ToString();
                }
                else
                {
                    Ss = Second.ToString();
                }

                RestVal = Hh + ":" + Mn + ":" + Ss;

                return RestVal;
            }
            catch (Exception ex)
            {
                System.Windows.Forms.MessageBox.Show("Error: FormatHMS " + ex.Message);
            }
            // Reached only after the catch block has shown its message, so callers receive an
            // empty string on failure.
            return "";
        }
    }
}
