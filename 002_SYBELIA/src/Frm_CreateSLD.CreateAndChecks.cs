/*
 * CreateSLD runs the SLD build as a chain of steps, and each step must succeed before the next one
 * starts. CheckFormValues checks that the inputs are present. GetFormValues copies the form into a
 * fixed 27-slot string array. CheckMapDataTypes uses that array to find the layer and confirm its
 * load fields are numeric. Only then are FillPreSLD, PrepToFillSLD and SaveSLDAs called. Each
 * check shows its own message box and returns false, which ends the chain quietly. The array slot
 * positions are the contract between the steps: slot 0 holds the layer name and slots 6 to 11 hold
 * the load field names.
 */
using System;
using System.Windows.Forms;
using ESRI.ArcGIS.ArcMapUI;
using ESRI.ArcGIS.Carto;
using ESRI.ArcGIS.Geodatabase;
using Microsoft.VisualBasic;


namespace SYBELIA
{
    public partial class Frm_CreateSLD : global::System.Windows.Forms.Form
    {
        private void NoFeatureLayersFound()
        {
            Interaction.MsgBox("No Feature Layers were found.", MsgBoxStyle.OkOnly, "No Feature Layers");
        }

        /// <summary>
        /// Called by CheckMapDataTypes when no feature layer in the focus map has the chosen name.
        /// </summary>
        private void LayerNotFound()
        {
            Interaction.MsgBox("Cannot find layer.", MsgBoxStyle.OkOnly, "Layer Not Found");
        }

        /// <summary>
        /// Any exception from a step, including the unshown fill steps, lands in the catch and is
        /// reported as a message box. The finally block resets the cursor, the progress bar and its
        /// label on every exit path, including a failed check that skips the inner block.
        /// </summary>
        private void CreateSLD()
        {
            try
            {
                // DataSet.Clear empties every table of DataSetCreateSLDMain, so rows from an
                // earlier run are not mixed into this one.
                DataSetCreateSLDMain1.Clear();
                this.Cursor = global::System.Windows.Forms.Cursors.WaitCursor;
                PB_CreateSLD.Visible = true;
                PB_CreateSLD.Value = 0;

                // Check the values in the input grid of this form.
                var lFrmValsOK = CheckFormValues();
                // A false result has already shown the list of missing inputs, so the method does
                // nothing more apart from the cleanup in finally.
                if (lFrmValsOK)
                {
                    // Get Form input grid values.
                    var lFrmVals = GetFormValues();

                    // Check map field data types.
                    var lDataTypesOK = CheckMapDataTypes(lFrmVals);
                    // CheckMapDataTypes reads slot 0 and slots 6 to 11 of the array that
                    // GetFormValues just built, so those two calls must stay in this order.
                    if (lDataTypesOK)
                    {
                        // Fill the pre-SLD data table.
                        FillPreSLD(lFrmVals);

                        // Prepare to fill SLD data records.
                        PrepToFillSLD();



                        // AcceptChanges commits the row states of all four tables, so every row
                        // built above reads as Unchanged when SaveSLDAs runs.
                        DataSetCreateSLDMain1.AcceptChanges();
                        this.Cursor = Cursors.Arrow;
                        PB_CreateSLD.Visible = false;
                        PB_CreateSLD.Value = 0;
                        Lbl_PBCreateSLD.Visible = false;
                        Btn_ExportSLD.Focus();
                        SaveSLDAs();
                    }
                }
            }
            catch (Exception ex)
            {
                global::System.Windows.Forms.MessageBox.Show("Error: CreateSLD " + ex.Message);
            }
            finally
            {
                // Clear the wait cursor.
                this.Cursor = global::System.Windows.Forms.Cursors.Arrow;
                PB_CreateSLD.Visible = false;
                PB_CreateSLD.Value = 0;
                Lbl_PBCreateSLD.Visible = false;
                Btn_ExportSLD.Focus();
            }
        }

        /// <summary>
        /// Collects every missing input into one message instead of stopping at the first. It
        /// detects whether anything was added by comparing the message with its bare header. It
        /// returns true only when that comparison finds nothing appended.
        /// </summary>
        private bool CheckFormValues()
        {
            bool functionReturn;
            var bErr = default(bool);

            try
            {
                string lsErrMsg;

                lsErrMsg = "The following must be resolved before continuing:" + Constants.vbCr;
                if (CB_MapLayer.Text == "")
                {
                    lsErrMsg = lsErrMsg + "Map Layer" + Constants.vbCr;
                }

                if (CB_SectionName.Text == "")
                {
                    lsErrMsg = lsErrMsg + "Section Name Field" + Constants.vbCr;
                }

                if (CB_GroupCode.Text == "")
                {
                    lsErrMsg = lsErrMsg + "Group Code Field" + Constants.vbCr;
                }

                if (CB_Phase.Text == "")
                {
                    lsErrMsg = lsErrMsg + "Phase Field" + Constants.vbCr;
                }

                // The non-short-circuit & still evaluates like &&: the line is added only when all
                // three boxes are empty. For example, choosing only a kVA field passes.
                if (CB_kWh.Text == "" & CB_kW.Text == "" & CB_kVA.Text == "")
                {
                    lsErrMsg = lsErrMsg + "kWh, kW, or kVA Field" + Constants.vbCr;
                }

                // The custom yes and no values are required only while the custom checkbox is
                // ticked. Otherwise both text boxes are ignored.
                if (Chk_ConActiveCustom.Checked)
                {
                    if (Txt_ConActiveCustomYes.Text == "")
                    {
                        lsErrMsg = lsErrMsg + "Consumer Custom Value(s)-Yes" + Constants.vbCr;
                    }

                    if (Txt_ConActiveCustomNo.Text == "")
                    {
                        lsErrMsg = lsErrMsg + "Consumer Custom Value(s)-No" + Constants.vbCr;
                    }
                }

                // The count decides how many definitions are checked. A definition counts only
                // when its box has text and is enabled. Text other than the listed cases adds no
                // line here.
                switch (CB_LoadGroupCount.Text)
                {
                    case "":
                        {
                            lsErrMsg = lsErrMsg + "Number of Load Groups" + Constants.vbCr;
                            break;
                        }

                    case "0":
                        {
                            lsErrMsg = lsErrMsg + "Number of Load Groups" + Constants.vbCr;
                            break;
                        }

                    // With one group, no rule box is checked. Only definition 1 and the default
                    // rule are required.
                    case "1":
                        {
                            if (!(Txt_LoadGroup1.Text != "" && Txt_LoadGroup1.Enabled == true))
                            {
                                lsErrMsg = lsErrMsg + "Load Group Definition 1" + Constants.vbCr;
                            }

                            // The default rule must be chosen, and the literal text "Nothing"
                            // counts as not chosen.
                            if (!(CB_LoadGroupDefaultRule.Text != "" && CB_LoadGroupDefaultRule.Text != "Nothing"))
                            {
                                lsErrMsg = lsErrMsg + "Load Group Default Rule" + Constants.vbCr;
                            }
                            break;
                        }

                    case "2":
                        {
                            if (!(Txt_LoadGroup1.Text != "" && Txt_LoadGroup1.Enabled == true))
                            {
                                lsErrMsg = lsErrMsg + "Load Group Definition 1" + Constants.vbCr;
                            }

                            if (!(Txt_LoadGroup2.Text != "" && Txt_LoadGroup2.Enabled == true))
                            {
                                lsErrMsg = lsErrMsg + "Load Group Definition 2" + Constants.vbCr;
                            }

                            // Only one rule box needs text. For example, an empty rule 1 with rule
                            // 2 set to "x" passes.
                            if (Txt_LoadGroup1Rule.Text == "" & Txt_LoadGroup2Rule.Text == "")
                            {
                                lsErrMsg = lsErrMsg + "Load Group Rule(s)" + Constants.vbCr;
                            }

                            if (!(CB_LoadGroupDefaultRule.Text != "" && CB_LoadGroupDefaultRule.Text != "Nothing"))
                            {
                                lsErrMsg = lsErrMsg + "Load Group Default Rule" + Constants.vbCr;
                            }

                            break;
                        }

                    case "3":
                        {
                            if (!(Txt_LoadGroup1.Text != "" && Txt_LoadGroup1.Enabled == true))
                            {
                                lsErrMsg = lsErrMsg + "Load Group Definition 1" + Constants.vbCr;
                            }

                            if (!(Txt_LoadGroup2.Text != "" && Txt_LoadGroup2.Enabled == true))
                            {
                                lsErrMsg = lsErrMsg + "Load Group Definition 2" + Constants.vbCr;
                            }

                            if (!(Txt_LoadGroup3.Text != "" && Txt_LoadGroup3.Enabled == true))
                            {
                                lsErrMsg = lsErrMsg + "Load Group Definition 3" + Constants.vbCr;
                            }

                            if (Txt_LoadGroup1Rule.Text == "" & Txt_LoadGroup2Rule.Text == "" & Txt_LoadGroup3Rule.Text == "")
                            {
                                lsErrMsg = lsErrMsg + "Load Group Rule(s)" + Constants.vbCr;
                            }

                            if (!(CB_LoadGroupDefaultRule.Text != "" && CB_LoadGroupDefaultRule.Text != "Nothing"))
                            {
                                lsErrMsg = lsErrMsg + "Load Group Default Rule" + Constants.vbCr;
                            }

                            break;
                        }

                    case "4":
                        {
                            if (!(Txt_LoadGroup1.Text != "" && Txt_LoadGroup1.Enabled == true))
                            {
                                lsErrMsg = lsErrMsg + "Load Group Definition 1" + Constants.vbCr;
                            }

                            if (!(Txt_LoadGroup2.Text != "" && Txt_LoadGroup2.Enabled == true))
                            {
                                lsErrMsg = lsErrMsg + "Load Group Definition 2" + Constants.vbCr;
                            }

                            if (!(Txt_LoadGroup3.Text != "" && Txt_LoadGroup3.Enabled == true))
                            {
                                lsErrMsg = lsErrMsg + "Load Group Definition 3" + Constants.vbCr;
                            }

                            if (!(Txt_LoadGroup4.Text != "" && Txt_LoadGroup4.Enabled == true))
                            {
                                lsErrMsg = lsErrMsg + "Load Group Definition 4" + Constants.vbCr;
                            }

                            if (Txt_LoadGroup1Rule.Text == "" & Txt_LoadGroup2Rule.Text == "" & Txt_LoadGroup3Rule.Text == "" & Txt_LoadGroup4Rule.Text == "")
                            {
                                lsErrMsg = lsErrMsg + "Load Group Rule(s)" + Constants.vbCr;
                            }

                            if (!(CB_LoadGroupDefaultRule.Text != "" && CB_LoadGroupDefaultRule.Text != "Nothing"))
                            {
                                lsErrMsg = lsErrMsg + "Load Group Default Rule" + Constants.vbCr;
                            }

                            break;
                        }
                }

                // Any text beyond the header means at least one input is missing.
                if (lsErrMsg != "The following must be resolved before continuing:" + Constants.vbCr)
                {
                    global::System.Windows.Forms.MessageBox.Show(lsErrMsg);
                    bErr = true;
                }
                else
                {
                    bErr = false;
                }
            }
            catch (Exception ex)
            {
                global::System.Windows.Forms.MessageBox.Show("Error: CheckFormValues" + ex.Message);
            }

            functionReturn = bErr ? false : true;
            return functionReturn;
        }

        /// <summary>
        /// The slot positions are fixed. Slot 0 is the layer, slots 1 to 5 hold the section and
        /// grouping inputs, slots 6 to 11 hold the load fields from kWh to hP, and slots 17 to 26
        /// hold the load group inputs. The array is returned even if filling stops partway, in
        /// which case the later slots stay null.
        /// </summary>
        private string[] GetFormValues()
        {
            string[] functionReturnValue = default;
            var asLayer = new string[27];

            try
            {
                asLayer[0] = CB_MapLayer.Text;
                asLayer[1] = CB_SectionName.Text;
                // bool.ToString stores the checkbox state as "True" or "False".
                asLayer[2] = Chk_SectionNamePrefix.Checked.ToString();
                asLayer[3] = Txt_SectionNamePrefix.Text;
                asLayer[4] = CB_GroupCode.Text;
                asLayer[5] = CB_Phase.Text;
                asLayer[6] = CB_kWh.Text;
                asLayer[7] = CB_kW.Text;
                asLayer[8] = CB_kVA.Text;
                asLayer[9] = CB_ConCount.Text;
                asLayer[10] = CB_kVAR.Text;
                asLayer[11] = CB_hP.Text;
                asLayer[12] = CB_MeterNum.Text;
                asLayer[13] = CB_ConActive.Text;
                // The state of the custom checkbox is stored the same way, as "True" or "False".
                asLayer[14] = Chk_ConActiveCustom.Checked.ToString();
                asLayer[15] = Txt_ConActiveCustomYes.Text;
                asLayer[16] = Txt_ConActiveCustomNo.Text;
                asLayer[17] = CB_LoadGroupCount.Text;
                asLayer[18] = Txt_LoadGroup1.Text;
                asLayer[19] = Txt_LoadGroup2.Text;
                asLayer[20] = Txt_LoadGroup3.Text;
                asLayer[21] = Txt_LoadGroup4.Text;
                asLayer[22] = Txt_LoadGroup1Rule.Text;
                asLayer[23] = Txt_LoadGroup2Rule.Text;
                asLayer[24] = Txt_LoadGroup3Rule.Text;
                asLayer[25] = Txt_LoadGroup4Rule.Text;
                asLayer[26] = CB_LoadGroupDefaultRule.Text;
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: GetFormValues" + ex.Message);
            }

            functionReturnValue = asLayer;
            return functionReturnValue;
        }

        /// <summary>
        /// Sets the global map document and focus map from the application before searching. The
        /// method returns false when the layer is missing, when any chosen load field is not
        /// numeric, or when a lookup throws.
        /// </summary>
        private bool CheckMapDataTypes(string[] FrmVals)
        {
            bool functionReturn;
            var bErr = default(bool);

            try
            {
                int lLayerCount;

                ILayer lMapLayer;
                var lLayer = default(IFeatureLayer);
                IFeatureClass pFeatureClass;
                IField pField;
                string sText;
                int lFieldIndex;

                lLayerCount = 0;
                lLayer = null;
                mdl_GIS_EA_Globals.g_pMxDoc = (IMxDocument)mdl_GIS_EA_Globals.g_pApp.Document;
                mdl_GIS_EA_Globals.g_pMap = mdl_GIS_EA_Globals.g_pMxDoc.FocusMap;

                // The loop stops at the first feature layer whose name equals slot 0 exactly. A
                // non-feature layer with the same name is passed over.
                for (lLayerCount = 0; lLayerCount <= mdl_GIS_EA_Globals.g_pMap.LayerCount - 1; lLayerCount++)
                {
                    lMapLayer = mdl_GIS_EA_Globals.g_pMap.get_Layer(lLayerCount);
                    if (lMapLayer is IFeatureLayer)
                    {
                        if (lMapLayer.Name == FrmVals[0])
                        {
                            lLayer = (IFeatureLayer)lMapLayer;
                            break;
                        }
                    }
                }

                // This return inside try skips the type checks, so nothing is added to the error
                // text.
                if (lLayer == null)
                {
                    LayerNotFound();
                    return false;
                }

                pFeatureClass = lLayer.FeatureClass;
                sText = "The following map fields contain non-numeric data types" + Constants.vbCr + "(must be resolved before continuing):" + Constants.vbCr;
                // The loop reuses lLayerCount as an array index over slots 6 to 11. Empty slots
                // are skipped, so an unchosen optional field is never looked up.
                for (lLayerCount = 6; lLayerCount <= 11; lLayerCount++) // Check fields kWh, kW, kVA, Consumer#, kVAR, and HP.
                {
                    if (FrmVals[lLayerCount] != "")
                    {
                        lFieldIndex = pFeatureClass.FindField(FrmVals[lLayerCount]);
                        pField = pFeatureClass.Fields.get_Field(lFieldIndex);
                        // Double, integer, single and small integer are the numeric types
                        // accepted. Any other type, such as text, adds the field name to the list.
                        if (pField.Type == esriFieldType.esriFieldTypeDouble | pField.Type == esriFieldType.esriFieldTypeInteger | pField.Type == esriFieldType.esriFieldTypeSingle | pField.Type == esriFieldType.esriFieldTypeSmallInteger)
                        {
                            // Valid field type; continue.
                        }
                        else
                        {
                            sText = sText + FrmVals[lLayerCount] + Constants.vbCr;
                        }
                    }
                }

                // As in CheckFormValues, any text beyond the header means at least one field
                // failed.
                if (sText != "The following map fields contain non-numeric data types" + Constants.vbCr + "(must be resolved before continuing):" + Constants.vbCr)
                {
                    global::System.Windows.Forms.MessageBox.Show(sText);
                    bErr = true;
                }
                else
                {
                    bErr = false;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: CheckMapDataTypes" + ex.Message);
                // An exception counts as a failed check, so CreateSLD stops before FillPreSLD.
                bErr = true;
            }

            functionReturn = bErr ? false : true;
            return functionReturn;
        }
    }
}
