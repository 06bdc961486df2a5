/*
 * Turns GIS point features into rows of the standard export tables, then gathers equipment names
 * from those rows for mapping. FillStdTblCon and FillStdTblSwitch each walk a feature cursor and
 * keep the features that pass an optional domain field and code test. For each one they write a
 * row to DataViewStd and a point row through FillCoordTblPoints; a switch may also add a partner
 * row to DataViewSwitches, or use up one left there earlier. Setup entries read through
 * GetSetupValue and GetSetupIsField decide where each value comes from: either a field read for
 * each feature, or a constant. FillMapEquipFromStdTbl later walks tbl_STD and passes each named
 * column to FillMapEquipTbl, which drops duplicates, and passes blank ones also to
 * FillMapEmptyFieldsTbl, which counts them; all of these share CurrentSubstationID, mSubTracker,
 * mXYTolerance and the form's data views.
 */
using System;
using System.Data;
using System.Windows.Forms;
using ESRI.ArcGIS.ArcMapUI;
using ESRI.ArcGIS.Editor;
using ESRI.ArcGIS.EditorExt;
using ESRI.ArcGIS.Framework;
using ESRI.ArcGIS.Geodatabase;
using ESRI.ArcGIS.Geometry;
using ESRI.ArcGIS.NetworkAnalysis;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace SYBELIA
{
    public partial class frm_GIS_EA_Conversion
    {
        /// <summary>
        /// Walks featCursor to its end. For each feature that passes the domain test, it writes a
        /// point section to DataViewCoords and a row to DataViewStd named "Con" plus the code
        /// value. Any exception ends the walk and shows only the method name; rows already closed
        /// with EndEdit stay in the views.
        /// </summary>
        private void FillStdTblCon(IFeatureCursor featCursor, string domainField, string domainCode)
        {
            // domainField is going to be set to nothing if "None", so we have to check for that before we
            // use it to look at the field in the feature cursor
            try
            {
                // The cursor is advanced at the bottom of the loop for every feature, matched or
                // not, so the first fetch happens here, before the loop starts.
                var currentFeature = featCursor.NextFeature();
                // Entry [1] of g_ConArray gives the code that forms the section name, and entry
                // [2] gives the phase. Each is either a field name read per feature (IsField true)
                // or a constant used as written. They are looked up once, before the loop, because
                // they do not change between features.
                var codeField = GetSetupValue(mdl_GIS_EA_Globals.g_ConArray[1]);
                var codeFieldIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_ConArray[1]);
                const string modelCodeCon = "13";
                var revsCode = GetSetupValue(mdl_GIS_EA_Globals.g_ConArray[2]);
                var revsCodeIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_ConArray[2]);

                // Process any Devices that we have found that are associated with this junction
                while (currentFeature != null)
                {
                    var domainValue = "";
                    if (!string.IsNullOrEmpty(domainField) && !string.IsNullOrEmpty(domainCode))
                    {
                        domainValue =
                            (currentFeature.get_Value(currentFeature.Fields.FindField(domainField)) ?? "").ToString();
                    }

                    // With both domainField and domainCode set, the feature's field value must
                    // equal domainCode as text; for example, domainCode "2" keeps a feature whose
                    // field holds 2. If either is empty, domainValue stays "". Then a null or
                    // empty domainCode lets every feature pass, while a domainCode given with no
                    // domainField matches nothing.
                    if ((domainCode ?? "") == domainValue)
                    {
                        // Looks like we found one to add
                        // check to see if it is a field

                        string modelName1;
                        // Example: a field setup that reads 1234 gives "Con1234"; a constant setup
                        // "X" gives "ConX" for every feature, so all those sections share one
                        // name.
                        if (codeFieldIsField == true)
                        {
                            modelName1 =
                                "Con" + ((currentFeature.get_Value(currentFeature.Fields.FindField(codeField))) ??
                                         "").ToString();
                        }
                        else
                        {
                            modelName1 = "Con" + codeField;
                        }

                        // The feature geometry must be a point; any other shape fails this cast,
                        // and the catch below then ends the whole walk.
                        var modelNamePoint = (IPoint)currentFeature.Shape;
                        var phaseDesignation = "";
                        if (revsCodeIsField == true)
                        {
                            phaseDesignation =
                                (currentFeature.get_Value(currentFeature.Fields.FindField(revsCode)) ?? "").ToString();
                        }
                        else
                        {
                            phaseDesignation = revsCode;
                        }

                        // Only a null, empty or single-space phase falls back to "7"; other
                        // whitespace, such as two spaces, passes through unchanged.
                        if (string.IsNullOrEmpty(phaseDesignation) || phaseDesignation == " " ||
                            Information.IsDBNull(phaseDesignation))
                        {
                            phaseDesignation = "7";
                        }

                        var modelPhaseDesignationP5 = phaseDesignation;
                        // The Like pattern with Binary compare tests whether the first character
                        // is an uppercase A, B or C. So "AB" is converted by PhaseLetterToNumber,
                        // while "ab" or "7" stays as it is. The same value goes to the point row's
                        // ConPhase and to A3.
                        if (LikeOperator.LikeString(modelPhaseDesignationP5, "[A-C]*", CompareMethod.Binary))
                        {
                            modelPhaseDesignationP5 = mdl_GIS_EA_Globals.PhaseLetterToNumber(modelPhaseDesignationP5);
                        }


                        // The point row is written before the DataViewStd row, so an exception
                        // later in this iteration leaves a point row with no matching section row.
                        FillCoordTblPoints(modelNamePoint, modelName1, modelPhaseDesignationP5);

                        // Write Section
                        var eaDataRow = DataViewStd.AddNew();
                        eaDataRow["X11"] = CurrentSubstationID;
                        eaDataRow["A0"] = mSubTracker;
                        eaDataRow["A1"] = modelName1;
                        // A2 "13" is the section type that FillMapEquipFromStdTbl matches for Con
                        // rows; there it reads names from X9 as type 7 and from X10 as type 9.
                        eaDataRow["A2"] = modelCodeCon; // constant
                        eaDataRow["A3"] = modelPhaseDesignationP5;
                        eaDataRow["A4"] = "";

                        // Lat and Long are each computed from a separate ShapeCopy, so whatever
                        // GetLatLong does with one geometry is not seen by the other call.
                        var newConduct1 = (IGeometry)currentFeature.ShapeCopy;

                        eaDataRow["Lat"] = GetLatLong(newConduct1, "Lat", currentFeature);
                        var newConduct2 = (IGeometry)currentFeature.ShapeCopy;
                        eaDataRow["Long"] = GetLatLong(newConduct2, "Long", currentFeature);
                        // A6 and A7 are X and Y rounded to mXYTolerance decimal places, with
                        // midpoints rounded away from zero. X 12.345 with mXYTolerance 2 gives
                        // 12.35, not the 12.34 that banker's rounding would give. A mXYTolerance
                        // outside 0 to 28 makes decimal.Round throw, and the catch turns that into
                        // the message box.
                        eaDataRow["A6"] = decimal.Round((decimal)modelNamePoint.X, mXYTolerance, MidpointRounding.AwayFromZero);
                        eaDataRow["A7"] = decimal.Round((decimal)modelNamePoint.Y, mXYTolerance, MidpointRounding.AwayFromZero);
                        eaDataRow["A8"] = "";


                        // EndEdit commits the row started by AddNew; until then the row is only
                        // pending in the view.
                        eaDataRow.EndEdit();
                        // Done writing section

                    } // done processing this Junction feature.

                    // Move to the next feature. 
                    currentFeature = featCursor.NextFeature();
                }

            }
            catch (Exception)
            {
                // The message names only the method; the exception details are dropped and the
                // remaining features are not read.
                MessageBox.Show("FillStdTblCon");
            }

        }

        /// <summary>
        /// Works like FillStdTblCon, but each matched switch gets "Sw" names with "-A" and "-B"
        /// suffixes and may pair with a row written earlier. If DataViewSwitches already holds a
        /// "-B" row for the same name, that row is deleted and only a "-B" section goes to
        /// DataViewStd. Otherwise an "-A" section goes to DataViewStd and a matching "-B" row goes
        /// to DataViewSwitches, where a later switch with the same name finds it. Sections also get
        /// a type in X9 and data in X10, taken from the setup entries from [4] on.
        /// </summary>
        private void FillStdTblSwitch(IFeatureCursor featCursor, string domainField, string domainCode)
        {
            // domainField is going to be set to nothing if "None", so we have to check for that before we
            // use it to look at the field in the feature cursor
            try
            {
                var currentFeature = featCursor.NextFeature();

                // The g_SwitchArray entries are used as follows: [1] gives the name code, [2] the
                // phase for A3, [3] the data for A5, and [4] onward are collected into revsFields
                // for X9 and X10.
                var codeField = GetSetupValue(mdl_GIS_EA_Globals.g_SwitchArray[1]);
                var codeFieldIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_SwitchArray[1]);

                const string modelCodeSw = "6";
                var revsField = GetSetupValue(mdl_GIS_EA_Globals.g_SwitchArray[2]);
                var revsFieldIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_SwitchArray[2]);
                var revsField2 = GetSetupValue(mdl_GIS_EA_Globals.g_SwitchArray[3]);
                var revsField2IsField = GetSetupIsField(mdl_GIS_EA_Globals.g_SwitchArray[3]);
                var revsFields = new string[0];
                var revsFieldsIsField = new bool[0];
                // Each pass resizes the arrays to i + 2, so they end one slot longer than the
                // entries read, with a trailing null and false. Example: a g_SwitchArray of length
                // 7 reads [4], [5] and [6] into slots 0 to 2 and leaves slot 3 empty. With length
                // 5, only slot 0 is read and slot 1 stays null, so X10 comes out "". With length 4
                // or less the arrays stay empty, and the read of revsFields[0] below throws into
                // the catch.
                var arrSize = mdl_GIS_EA_Globals.g_SwitchArray.Length - 1;
                var i = 0;
                for (var x = 4; x <= arrSize; x++)
                {
                    Array.Resize(ref revsFields, i + 1 + 1);
                    Array.Resize(ref revsFieldsIsField, i + 1 + 1);
                    revsFields[i] = GetSetupValue(mdl_GIS_EA_Globals.g_SwitchArray[x]);
                    revsFieldsIsField[i] = GetSetupIsField(mdl_GIS_EA_Globals.g_SwitchArray[x]);
                    i = i + 1;
                }

                // We are working with the revs field
                var revsName = ParseFieldName(revsFields[0], 0);
                var revsSectionTypes = ParseTypes(revsFields[0], 1);
                var revsSectionDesignation = ParseTypes(revsFields[0], 2);
                var revsSectionTypesOpen = ParseTypes(revsFields[0], 3);
                {
                    // An empty first entry gets a default, so with a bare field name the values
                    // "O", "C" and "L" map to themselves. A part left out, as in "STATUS;0;1",
                    // makes ParseTypes show its error message and return {""}, and that list also
                    // ends up with the default.
                    if (revsSectionTypes[0] == "")
                    {
                        revsSectionTypes[0] = "O";
                    }

                    if (revsSectionDesignation[0] == "")
                    {
                        revsSectionDesignation[0] = "C";
                    }

                    if (revsSectionTypesOpen[0] == "")
                    {
                        revsSectionTypesOpen[0] = "L";
                    }
                }
                while (currentFeature != null)
                {
                    var domainValue = "";
                    if (!string.IsNullOrEmpty(domainField) && !string.IsNullOrEmpty(domainCode))
                    {
                        domainValue =
                            (currentFeature.get_Value(currentFeature.Fields.FindField(domainField)) ?? "").ToString();
                    }

                    // This is the same domain test as in FillStdTblCon: with no field given, only
                    // a null or empty domainCode lets features through.
                    if ((domainCode ?? "") == domainValue)
                    {
                        // Looks like we found one to add
                        // check to see if it is a field
                        string modelName1;
                        if (codeFieldIsField == true)
                        {
                            modelName1 =
                                "Sw" + ((currentFeature.get_Value(currentFeature.Fields.FindField(codeField))) ??
                                        "").ToString();
                        }
                        else
                        {
                            modelName1 = "Sw" + codeField;
                        }

                        var modelNamePoint = (IPoint)currentFeature.Shape;

                        // DataView.Find searches on the Sort column, so A1 must be set as the sort
                        // key before the lookup.
                        DataViewSwitches.Sort = "A1";
                        // A "-B" row for this name is what the unpaired path below leaves in
                        // DataViewSwitches. Example: the first "Sw12" writes Sw12-A to DataViewStd
                        // and Sw12-B to DataViewSwitches. The next "Sw12" finds Sw12-B, deletes it
                        // and writes Sw12-B to DataViewStd.
                        var foundRow = DataViewSwitches.Find(modelName1 + "-B");
                        var isNewStyle = false;
                        if ((foundRow != -1))
                        {
                            // This is a new-style switch
                            isNewStyle = true;
                            DataViewSwitches.Delete(foundRow);
                        }

                        // The point row takes the same suffix as the section this switch writes to
                        // DataViewStd.
                        if (!isNewStyle)
                        {
                            // Unlike Con rows, switch point rows get an empty ConPhase.
                            FillCoordTblPoints(modelNamePoint, modelName1 + "-A", "");
                        }
                        else
                        {
                            FillCoordTblPoints(modelNamePoint, modelName1 + "-B", "");
                        }

                        // Write Section first portion
                        var eaDataRow = DataViewStd.AddNew();

                        eaDataRow["X11"] = CurrentSubstationID;
                        // The partner row is opened in every case; in the paired case its columns
                        // stay unset and CancelEdit below discards it.
                        var eaDataRow2 = DataViewSwitches.AddNew();

                        eaDataRow["A0"] = mSubTracker;
                        if (!isNewStyle)
                        {
                            eaDataRow2["A0"] = mSubTracker;
                        }

                        if (!isNewStyle)
                        {
                            eaDataRow["A1"] = modelName1 + "-A";
                            eaDataRow2["A1"] = modelName1 + "-B";
                        }
                        else
                        {
                            eaDataRow["A1"] = modelName1 + "-B";
                        }

                        eaDataRow["A2"] = modelCodeSw;
                        if (!isNewStyle)
                        {
                            eaDataRow2["A2"] = modelCodeSw; // constant
                        }

                        var revsPhaseDesignation = "";
                        if (revsFieldIsField == true)
                        {
                            // When the phase setup is a field and its value is this exact marker
                            // text, the marker itself is used as the phase instead of reading a
                            // feature field.
                            if (revsField == "*** Upline Section Phase Configuration ***")
                            {
                                revsPhaseDesignation = revsField;
                            }
                            else
                            {
                                revsPhaseDesignation =
                                    (currentFeature.get_Value(currentFeature.Fields.FindField(revsField)) ?? "")
                                        .ToString();
                            }
                        }
                        else
                        {
                            revsPhaseDesignation = revsField;
                        }

                        // A null, empty or single-space phase gives "7" in both rows, as in
                        // FillStdTblCon.
                        if (string.IsNullOrEmpty(revsPhaseDesignation) || revsPhaseDesignation == " " ||
                            Information.IsDBNull(revsPhaseDesignation))
                        {
                            eaDataRow["A3"] = "7";
                            if (!isNewStyle)
                            {
                                eaDataRow2["A3"] = "7";
                            }
                        }
                        else
                        {
                            eaDataRow["A3"] = revsPhaseDesignation;
                            if (!isNewStyle)
                            {
                                eaDataRow2["A3"] = revsPhaseDesignation;
                            }
                        }

                        // The letter-to-number test runs on the value already placed in A3 and
                        // overwrites it in both rows. So the "7" default and a value read from the
                        // feature go through the same check; "7" does not start with A to C and
                        // stays.
                        var modelSecondPhaseDesignation = eaDataRow["A3"].ToString();
                        if (LikeOperator.LikeString(modelSecondPhaseDesignation, "[A-C]*", CompareMethod.Binary))
                        {
                            modelSecondPhaseDesignation =
                                mdl_GIS_EA_Globals.PhaseLetterToNumber(modelSecondPhaseDesignation);
                            eaDataRow["A3"] = modelSecondPhaseDesignation;
                            if (!isNewStyle)
                            {
                                eaDataRow2["A3"] = modelSecondPhaseDesignation;
                            }
                        }

                        eaDataRow["A4"] = "";
                        if (!isNewStyle)
                        {
                            // Only the partner row gets a non-empty A4, which points back at the
                            // "-A" section written to DataViewStd.
                            eaDataRow2["A4"] = modelName1 + "-A";
                        }

                        // Entry [3] gives A5, either as a field value read per feature or as a
                        // constant; blank values become "".
                        var revsPhaseData = "";
                        if (revsField2IsField == true)
                        {
                            revsPhaseData =
                                (currentFeature.get_Value(currentFeature.Fields.FindField(revsField2)) ?? "")
                                    .ToString();
                        }
                        else
                        {
                            revsPhaseData = revsField2;
                        }

                        if (string.IsNullOrEmpty(revsPhaseData) || revsPhaseData == " " ||
                            Information.IsDBNull(revsPhaseData))
                        {
                            eaDataRow["A5"] = "";
                            if (!isNewStyle)
                            {
                                eaDataRow2["A5"] = "";
                            }
                        }
                        else
                        {
                            eaDataRow["A5"] = revsPhaseData;
                            if (!isNewStyle)
                            {
                                eaDataRow2["A5"] = revsPhaseData;
                            }
                        }

                        // Lat and Long are written only to the DataViewStd row; the partner row
                        // gets neither.
                        var newConduct1 = (IGeometry)currentFeature.ShapeCopy;

                        eaDataRow["Lat"] = GetLatLong(newConduct1, "Lat", currentFeature);

                        var newConduct2 = (IGeometry)currentFeature.ShapeCopy;

                        eaDataRow["Long"] = GetLatLong(newConduct2, "Long", currentFeature);
                        // X and Y are rounded once and stored as double, so both rows get the same
                        // value, e.g. 12.35 for X 12.345 at mXYTolerance 2.
                        var mX6a = (double)decimal.Round((decimal)modelNamePoint.X, mXYTolerance,
                            MidpointRounding.AwayFromZero);
                        eaDataRow["A6"] = mX6a;
                        if (!isNewStyle)
                        {
                            eaDataRow2["A6"] = mX6a;
                        }

                        var mY7a = (double)decimal.Round((decimal)modelNamePoint.Y, mXYTolerance,
                            MidpointRounding.AwayFromZero);
                        eaDataRow["A7"] = mY7a;
                        if (!isNewStyle)
                        {
                            eaDataRow2["A7"] = mY7a;
                        }

                        eaDataRow["A8"] = "";
                        if (!isNewStyle)
                        {
                            eaDataRow2["A8"] = "";
                        }

                        // Write Section second portion.
                        var revsFieldCount = 0;
                        // We are working with the revs field
                        var revsSectionType = "";
                        // X9 comes from revsFields[0]. When that is a field, the value read from
                        // the field named revsName is mapped by the lists. With "STATUS;0,2;1;3",
                        // a value of 2 becomes "O", 1 becomes "C", 3 becomes "L", and any other
                        // value, such as 5, is kept as read. The lists are tested in that order,
                        // so a value found in more than one list takes the first match.
                        if (revsFieldsIsField[revsFieldCount] == true)
                        {
                            revsSectionType =
                                currentFeature.get_Value(currentFeature.Fields.FindField(revsName)).ToString();
                            if (Array.IndexOf(revsSectionTypes, revsSectionType) != -1)
                            {
                                revsSectionType = "O";
                            }
                            else if (Array.IndexOf(revsSectionDesignation, revsSectionType) != -1)
                            {
                                revsSectionType = "C";
                            }
                            else if (Array.IndexOf(revsSectionTypesOpen, revsSectionType) != -1)
                            {
                                revsSectionType = "L";
                            }
                        }
                        else
                        {
                            // As a constant, the whole entry text is used, including any ";"
                            // parts.
                            revsSectionType = revsFields[revsFieldCount];
                        }

                        // A blank section type gives "C".
                        if (string.IsNullOrEmpty(revsSectionType) || revsSectionType == " " ||
                            Information.IsDBNull(revsSectionType))
                        {
                            eaDataRow["X9"] = "C";
                            if (!isNewStyle)
                            {
                                eaDataRow2["X9"] = "C";
                            }
                        }
                        else
                        {
                            eaDataRow["X9"] = revsSectionType;
                            if (!isNewStyle)
                            {
                                eaDataRow2["X9"] = revsSectionType;
                            }
                        }

                        // X10 comes from revsFields[1], which is used as a field name as written,
                        // with no parsing or mapping. When it is the trailing empty slot, the
                        // value is null and X10 becomes "".
                        revsFieldCount = revsFieldCount + 1;
                        // get the field count
                        var revsData = "";
                        if (revsFieldsIsField[revsFieldCount] == true)
                        {
                            revsData =
                                currentFeature.get_Value(
                                        currentFeature.Fields.FindField(revsFields[revsFieldCount]))
                                    .ToString();
                        }
                        else
                        {
                            revsData = revsFields[revsFieldCount];
                        }

                        if (string.IsNullOrEmpty(revsData) || revsData == " " || Information.IsDBNull(revsData))
                        {
                            eaDataRow["X10"] = "";
                            if (!isNewStyle)
                            {
                                eaDataRow2["X10"] = "";
                            }
                        }
                        else
                        {
                            eaDataRow["X10"] = revsData;
                            if (!isNewStyle)
                            {
                                eaDataRow2["X10"] = revsData;
                            }
                        }

                        revsFieldCount = revsFieldCount + 1;
                        // X11, which was first set to CurrentSubstationID, now links the two rows:
                        // the "-A" section names "-B" and the partner "-B" names "-A". In the
                        // paired case the single "-B" section names "-A".
                        if (!isNewStyle)
                        {
                            eaDataRow["X11"] = modelName1 + "-B";
                            eaDataRow2["X11"] = modelName1 + "-A";
                        }
                        else
                        {
                            eaDataRow["X11"] = modelName1 + "-A";
                        }

                        // In the paired case, CancelEdit drops the unused partner row, so after
                        // the delete above, DataViewSwitches ends with one row fewer.
                        eaDataRow.EndEdit();
                        if (!isNewStyle)
                        {
                            eaDataRow2.EndEdit();
                        }
                        else
                        {
                            eaDataRow2.CancelEdit();
                        }
                        // Done writing section
                    }

                    // Move to the next feature
                    currentFeature = featCursor.NextFeature();
                }
            }
            catch (Exception)
            {
                // As in FillStdTblCon, only the method name is shown and the walk stops.
                MessageBox.Show("FillStdTblSwitch");
            }

        }

        /// <summary>
        /// Returns part rtnIndex of a ";"-separated string, trimmed. Without any ";", the whole
        /// trimmed string counts as part 0 and every higher index gives "". Example: "STATUS ;0,2"
        /// gives "STATUS" for 0 and "0,2" for 1. An index past the last part throws, shows the
        /// message and returns "".
        /// </summary>
        private string ParseFieldName(string origString, int rtnIndex)
        {
            try
            {
                string modelParsed = "";
                if (origString == "")
                {
                    return modelParsed;
                }

                var modelSplit = ";";
                int i1;
                {
                    // InStr counts from 1 and returns 0 when the separator is absent, so 0 means
                    // there is no ";".
                    i1 = Strings.InStr(origString, modelSplit);
                }

                if ((i1 != 0))
                {
                    var splitOrigString = Strings.Split(origString, modelSplit);
                    modelParsed = Strings.Trim(splitOrigString[rtnIndex]);
                }
                else
                {
                    if (rtnIndex > 0)
                    {
                        return modelParsed;
                    }

                    modelParsed = Strings.Trim(origString);
                }
                return modelParsed;

            }
            catch (Exception ex)
            {
                MessageBox.Show("Function ParseFieldName " + ex.Message);
            }
            return "";
        }

        /// <summary>
        /// Works like ParseFieldName, but splits the chosen part again on "," and returns the
        /// pieces. The pieces are not trimmed: "0, 2" gives "0" and " 2", and " 2" does not equal a
        /// field value of "2". Example: "STATUS;0,2;1" at index 2 returns {"1"}.
        /// </summary>
        private string[] ParseTypes(string origString, int rtnIndex)
        {

            try
            {
                // Both empty input and input without ";" return a one-element array holding "".
                // Callers index [0] without checks, so the catch returns the same one-element
                // array.
                if (origString == "")
                {
                    var ret = new string[1];
                    ret[0] = "";
                    return ret;
                }

                var modelSplit = ";";
                var modelSplit2 = ",";
                int i1;
                {
                    i1 = Strings.InStr(origString, modelSplit);
                }

                if ((i1 != 0))
                {
                    var splitOrigString = Strings.Split(origString, modelSplit);
                    var modelParsed = Strings.Trim(splitOrigString[rtnIndex]);
                    var x = modelParsed.IndexOf(modelSplit2);
                    if ((x != -1))
                    {
                        var arr = Strings.Split(modelParsed, modelSplit2);
                        return arr;
                    }
                    else
                    {
                        var arr = new string[1];
                        arr[0] = modelParsed;
                        return arr;
                    }
                }
                else
                {
                    var ret = new string[1];
                    ret[0] = "";
                    return ret;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("Function ParseTypes " + ex.Message);
            }

            return new[] { "" };
        }

        /// <summary>
        /// Writes one point section to DataViewCoords whose from and to points are the same rounded
        /// coordinate, with conPhase stored as ConPhase. Errors show a fixed message and are not
        /// rethrown, so the calling loop carries on.
        /// </summary>
        private void FillCoordTblPoints(IPoint point, string sectionId, string conPhase)
        {
            try
            {
                // In the FillCoordTblEquips subroutine, we want to use the same From and To points
                // because the FIDs should be the same

                // Write Section first portion
                var eaDataRow7 = DataViewCoords.AddNew();

                eaDataRow7["SectionName"] = sectionId;

                // The coordinate is rounded the same way as A6 and A7, so the point row and the
                // section row agree on it.
                eaDataRow7["FromPointX"] = decimal.Round((decimal)point.X, mXYTolerance, MidpointRounding.AwayFromZero);
                eaDataRow7["FromPointY"] = decimal.Round((decimal)point.Y, mXYTolerance, MidpointRounding.AwayFromZero);

                eaDataRow7["ToPointX"] = decimal.Round((decimal)point.X, mXYTolerance, MidpointRounding.AwayFromZero);
                eaDataRow7["ToPointY"] = decimal.Round((decimal)point.Y, mXYTolerance, MidpointRounding.AwayFromZero);

                eaDataRow7["ConPhase"] = conPhase;
                // A case-sensitive "Sub*" match sets SectionParent to ROOT; any other name leaves
                // SectionParent unset. The Con and Sw names written by the two methods above never
                // match.
                if (LikeOperator.LikeString(sectionId, "Sub*", CompareMethod.Binary))
                {
                    eaDataRow7["SectionParent"] = "ROOT";
                }

                eaDataRow7.EndEdit();
            }
            catch (Exception)
            {
                MessageBox.Show("Error: FillCoordTblPoints");
            }
        }

        /// <summary>
        /// Adds an equipment name to DataViewMapEquip unless that name is already present for the
        /// equipment type (and, for type 10, the device group). A blank or single-space name is
        /// stored as "Empty Fields". So all blank names of one type, or of one device group, share
        /// a single row.
        /// </summary>
        private void FillMapEquipTbl(string sectionName, int sectionType, int equipType, string equipDesc,
            string equipName, int deviceGroup)
        {

            try
            {
                // Only fields with data or null fields should be in this
                // table, otherwise we are mapping to a field that is not
                // configured in the Substation database.
                // We may not have names on all equipment

                DataRowView tempRow = null;


                // The filter limits both the device loop and Find to rows of this equipment type.
                // It stays in place after the method returns, until the next call replaces it.
                DataViewMapEquip.RowFilter = "MapEquipType = '" + equipType + "'";
                string modelName;
                if (!string.IsNullOrEmpty(equipName) && equipName != " ")
                {
                    modelName = equipName;
                }
                else
                {
                    // We can have empty fields, this should stop it from being added to the grid
                    modelName = "Empty Fields";
                }

                // Devices are matched on both group and name by scanning, so a device name already
                // stored for group 4 does not stop the same name from being added for group 5.
                if (equipType == 10)
                {
                    // Need to check device group in the match since there are multiple devices
                    foreach (DataRowView datRow in DataViewMapEquip)
                    {
                        tempRow = datRow;
                        if (Convert.ToInt32(tempRow["MapDeviceGroup"]) == deviceGroup)
                        {
                            if (modelName == tempRow["MapEquipName"].ToString())
                            {
                                return;
                            }
                        }
                    }
                }
                else
                {
                    // No device group matters, just match equipment name and type
                    DataViewMapEquip.Sort = "MapEquipName";
                    // Find uses the Sort column and sees only the rows the RowFilter leaves, so a
                    // duplicate is judged within this equipment type.
                    var foundRow = DataViewMapEquip.Find(modelName);
                    if (foundRow >= 0)
                        // We already have the value in here and we don't want to add duplicates
                        return;
                }

                {
                    tempRow = DataViewMapEquip.AddNew();
                    {
                        tempRow["MapSectionType"] = sectionType;

                        // 999 stands for no device group, and MapDeviceGroup is then left unset.
                        if (deviceGroup != 999)
                        {
                            // This is a device, so we want the device group too.
                            tempRow["MapDeviceGroup"] = deviceGroup;
                        }

                        tempRow["MapEquipType"] = equipType;
                        tempRow["MapEquipDescription"] = equipDesc;
                        tempRow["MapEquipName"] = modelName;
                        tempRow.EndEdit();
                    }
                }

            }
            catch (Exception)
            {
                MessageBox.Show("Error: FillMapEquipTbl");
            }
        }

        /// <summary>
        /// Fills the reconcile page's map equipment and empty fields from the compiled rows: for each
        /// equipment type, the section type (A2) and the name columns that ModifySTDEquipNames renames,
        /// but X11, which holds the substation ID of every row. A device (type 10) goes to the device
        /// group its name prefix stands for, else to "None".
        /// </summary>
        private void FillMapEquipFromStdTbl()
        {
            // Each entry ties an equipment type to the A2 section type it is read from and to the
            // columns that hold its names. A row can match several entries: a row with A2 "1" is
            // checked for type 1 in X9, X10 and X12, type 7 in X15, type 8 in X14 and type 9 in
            // X16. Rows whose A2 matches no entry, such as the "6" written for switches, add
            // nothing.
            var typeColumns = new (int Type, string SectionType, string Columns)[] { (1, "1", "X9 X10 X12"), (2, "3", "X9 X10"),
                (3, "9", "X9 X10"), (5, "5", "X10 X25 X26 X27"), (6, "4", "X12 X13 X14"), (7, "1", "X15"), (7, "3", "X15"), (7, "13", "X9"),
                (8, "1", "X14"), (8, "3", "X14"), (9, "1", "X16"), (9, "3", "X16"), (9, "13", "X10"), (10, "10", "X9 X10") };
            // There is no try/catch here, so a listed column missing from tbl_STD, or a
            // g_EquipArray with fewer than 11 entries, throws to the caller.
            foreach (DataRow row in DataSetSTDfile1.tbl_STD.Rows)
                foreach (var t in typeColumns)
                    if (row["A2"].ToString() == t.SectionType)
                        foreach (string column in t.Columns.Split(' '))
                        {
                            string sectionName = row["A1"].ToString(), equipName = row[column].ToString().Trim();
                            // Non-devices use 999. Device names are grouped by the section name's
                            // prefix, tested in order: "Rcl" gives 4, "F" gives 5, "SEC" gives 6,
                            // and anything else gives 0.
                            int deviceGroup = t.Type != 10 ? 999 : sectionName.StartsWith("Rcl") ? 4 : sectionName.StartsWith("F") ? 5 : sectionName.StartsWith("SEC") ? 6 : 0;
                            // A name that is empty after trimming is logged as an empty field and
                            // is still passed on, where FillMapEquipTbl stores it as "Empty
                            // Fields".
                            if (equipName == "")
                                FillMapEmptyFieldsTbl(int.Parse(t.SectionType), sectionName, column, t.Type, deviceGroup);
                            FillMapEquipTbl(sectionName, int.Parse(t.SectionType), t.Type, mdl_GIS_EA_Globals.g_EquipArray[t.Type], equipName, deviceGroup);
                        }
        }

        /// <summary>
        /// Records where a blank name was found and counts it. There is no try/catch, so a group or
        /// type index outside the counter arrays throws to the caller.
        /// </summary>
        private void FillMapEmptyFieldsTbl(int sectionType, string sectionName, string columnName, int equipType,
            int deviceGroup)
        {
            var tempRow = DataViewEmptyEquipFields.AddNew();
            {
                tempRow["SectionType"] = sectionType;
                tempRow["EquipType"] = equipType;
                tempRow["DeviceGroup"] = deviceGroup;
                tempRow["SectionName"] = sectionName;
                tempRow["ColumnName"] = columnName;
                tempRow.EndEdit();
            }

            // Type 10 is counted per device group in mEquipEmptyDeviceFields (groups 0, 4, 5 or 6
            // from FillMapEquipFromStdTbl); every other type is counted per equipment type in
            // mEquipEmptyFields.
            if (equipType == 10)
            {
                mEquipEmptyDeviceFields[deviceGroup] = mEquipEmptyDeviceFields[deviceGroup] + 1;
            }
            else
            {
                mEquipEmptyFields[equipType] = mEquipEmptyFields[equipType] + 1;
            }
        }
    }
}
