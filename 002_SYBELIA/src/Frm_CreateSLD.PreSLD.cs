using System;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using ESRI.ArcGIS.ArcMapUI;
using ESRI.ArcGIS.Carto;
using ESRI.ArcGIS.Geodatabase;

namespace SYBELIA
{
    public partial class Frm_CreateSLD : global::System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads every consumer of the chosen layer into DT_PreSLD (inactive ones into
        /// DT_InactiveSLD), lists each section once in DT_Unique, and keeps the load group count
        /// and names for the export header. FrmVals is laid out as in GetFormValues. A blank field
        /// slot, or an empty value, takes the default shown beside its combo (TextBox2..TextBox9).
        /// Errors go up to CreateSLD, which then writes no file.
        /// </summary>
        private void FillPreSLD(string[] FrmVals)
        {
            mGroupCount = Convert.ToInt32(FrmVals[17]);
            mLoadGroup1 = mGroupCount >= 1 ? FrmVals[18] : "";
            mLoadGroup2 = mGroupCount >= 2 ? FrmVals[19] : "";
            mLoadGroup3 = mGroupCount >= 3 ? FrmVals[20] : "";
            mLoadGroup4 = mGroupCount >= 4 ? FrmVals[21] : "";
            // "Load Group n" is item n of CB_LoadGroupDefaultRule.
            int defaultGroup = CB_LoadGroupDefaultRule.Items.IndexOf(FrmVals[26]);
            bool customActive = Convert.ToBoolean(FrmVals[14]);

            IFeatureLayer layer = null;
            mdl_GIS_EA_Globals.g_pMxDoc = (IMxDocument)mdl_GIS_EA_Globals.g_pApp.Document;
            mdl_GIS_EA_Globals.g_pMap = mdl_GIS_EA_Globals.g_pMxDoc.FocusMap;
            for (int i = 0; i <= mdl_GIS_EA_Globals.g_pMap.LayerCount - 1 && layer == null; i++)
            {
                ILayer mapLayer = mdl_GIS_EA_Globals.g_pMap.get_Layer(i);
                if (mapLayer is IFeatureLayer && mapLayer.Name == FrmVals[0])
                {
                    layer = (IFeatureLayer)mapLayer;
                }
            }
            IFeatureClass featureClass = layer.FeatureClass;

            // Field index per slot 1, 4, 5, 6..13 of FrmVals; -1 where no field was picked.
            int[] fieldIndex = new int[14];
            foreach (int slot in new int[] { 1, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13 })
            {
                fieldIndex[slot] = FrmVals[slot] == "" ? -1 : featureClass.FindField(FrmVals[slot]);
                if (FrmVals[slot] != "" && fieldIndex[slot] < 0)
                {
                    throw new ArgumentException("Field not found: " + FrmVals[slot]);
                }
            }
            TextBox[] defaults = { TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7 };
            string[] quantities = { "kWh", "kW", "kVA", "ConCount", "kVAR", "hP" };

            Lbl_PBCreateSLD.Visible = true;
            IFeatureCursor cursor = featureClass.Search(null, false);
            try
            {
                int count = 0;
                IFeature feature = cursor.NextFeature();
                while (feature != null)
                {
                    string section = Convert.ToString(ValueOf(feature, fieldIndex[1]));
                    if (Convert.ToBoolean(FrmVals[2]))
                    {
                        section = FrmVals[3] + section;
                    }

                    object groupCode = ValueOf(feature, fieldIndex[4]);
                    int groupNum = defaultGroup;
                    for (int g = 1; g <= mGroupCount; g++)
                    {
                        if (FrmVals[21 + g] != "" && ValueInList(groupCode, FrmVals[21 + g]))
                        {
                            groupNum = g;
                            break;
                        }
                    }

                    // Phase is a code 1..7 (A, B, C, AB, AC, BC, ABC) or its letters.
                    string phaseText = Convert.ToString(ValueOf(feature, fieldIndex[5]), CultureInfo.InvariantCulture).Trim().ToUpperInvariant();
                    int phase;
                    if (!int.TryParse(phaseText, out phase) || phase < 1 || phase > 7)
                    {
                        phase = Convert.ToInt32(mdl_GIS_EA_Globals.PhaseLetterToNumber(phaseText));
                    }

                    // Active: with custom words the Yes list gives 1 and the No list 0 (anything
                    // else keeps the default); otherwise the rule of ::>0 (number above zero, or
                    // text not empty).
                    int conActive = Convert.ToInt32(TextBox9.Text);
                    if (fieldIndex[13] >= 0)
                    {
                        object activeValue = ValueOf(feature, fieldIndex[13]);
                        if (!customActive)
                        {
                            conActive = ValueInList(activeValue, "::>0") ? 1 : 0;
                        }
                        else if (ValueInList(activeValue, FrmVals[15]))
                        {
                            conActive = 1;
                        }
                        else if (ValueInList(activeValue, FrmVals[16]))
                        {
                            conActive = 0;
                        }
                    }

                    DataRow row = (conActive == 1 ? DataSetCreateSLDMain1.DT_PreSLD : DataSetCreateSLDMain1.DT_InactiveSLD).NewRow();
                    row["Section"] = section;
                    row["GroupNum"] = groupNum;
                    row["Phase"] = phase;
                    for (int q = 0; q < quantities.Length; q++)
                    {
                        object value = ValueOf(feature, fieldIndex[6 + q]);
                        row[quantities[q]] = value == null ? Convert.ToDouble(defaults[q].Text, CultureInfo.InvariantCulture) : Convert.ToDouble(value);
                    }
                    row["MeterNum"] = Convert.ToString(ValueOf(feature, fieldIndex[12]));
                    row["ConActive"] = conActive;
                    row.Table.Rows.Add(row);

                    if (conActive == 1 && !DataSetCreateSLDMain1.DT_Unique.Rows.Contains(section))
                    {
                        DataSetCreateSLDMain1.DT_Unique.Rows.Add(section);
                    }

                    count += 1;
                    if (count % 100 == 0)
                    {
                        Lbl_PBCreateSLD.Text = "Reading consumers: " + count;
                        Lbl_PBCreateSLD.Update();
                    }
                    feature = cursor.NextFeature();
                }
            }
            finally
            {
                if (Marshal.IsComObject(cursor)) Marshal.ReleaseComObject(cursor);
            }
        }

        /// <summary>
        /// Builds the DT_SLD rows from DT_PreSLD, section by section in DT_Unique order: a section
        /// with one consumer gives one row (CompileSingleSLDValues); a section with several gives
        /// one row per load group present, holding that group's per-phase sums
        /// (CompileMultipleSLDValues). The meter number is kept where the row stands for one
        /// consumer.
        /// </summary>
        private void PrepToFillSLD()
        {
            ILookup<string, DataRow> bySection = DataSetCreateSLDMain1.DT_PreSLD.Rows.Cast<DataRow>().ToLookup(r => r["Section"].ToString());
            PB_CreateSLD.Maximum = Math.Max(1, DataSetCreateSLDMain1.DT_Unique.Rows.Count);
            PB_CreateSLD.Value = 0;
            Lbl_PBCreateSLD.Text = "Building SLD records...";
            Lbl_PBCreateSLD.Update();

            foreach (DataRow uniqueRow in DataSetCreateSLDMain1.DT_Unique.Rows)
            {
                string section = uniqueRow["Section"].ToString();
                DataRow[] rows = bySection[section].ToArray();
                if (rows.Length == 1)
                {
                    FillSLD(CompileSingleSLDValues(rows), section, Convert.ToInt32(rows[0]["GroupNum"]), rows[0]["MeterNum"].ToString(), Convert.ToInt32(rows[0]["ConActive"]));
                }
                else
                {
                    foreach (int groupNum in rows.Select(r => Convert.ToInt32(r["GroupNum"])).Distinct().OrderBy(g => g))
                    {
                        DataRow[] groupRows = rows.Where(r => Convert.ToInt32(r["GroupNum"]) == groupNum).ToArray();
                        FillSLD(CompileMultipleSLDValues(rows, groupNum), section, groupNum, groupRows.Length == 1 ? groupRows[0]["MeterNum"].ToString() : "", 1);
                    }
                }
                PB_CreateSLD.Value = Math.Min(PB_CreateSLD.Maximum, PB_CreateSLD.Value + 1);
            }
        }

        /// <summary>
        /// The feature's value in the given field, or null for no field (-1), a null value or empty
        /// text.
        /// </summary>
        private static object ValueOf(IFeature Feature, int FieldIndex)
        {
            object value = FieldIndex < 0 ? null : Feature.get_Value(FieldIndex);
            return value == null || value is DBNull || (value is string && ((string)value).Trim() == "") ? null : value;
        }

        /// <summary>
        /// True when the value matches an entry of the comma list. Besides plain values (compared
        /// as numbers when both are numbers, else as text ignoring case) an entry may be ::>0 (a
        /// number above zero, or text that is not empty) or ::&lt;=0 (zero or less, or empty).
        /// </summary>
        private static bool ValueInList(object Value, string List)
        {
            bool isNumber = Value is double || Value is float || Value is int || Value is short || Value is long || Value is decimal;
            string text = Value == null ? "" : Convert.ToString(Value, CultureInfo.InvariantCulture).Trim();
            foreach (string entry in List.Split(','))
            {
                string item = entry.Trim();
                double number;
                if (item == "::>0")
                {
                    if (isNumber ? Convert.ToDouble(Value) > 0 : text != "") return true;
                }
                else if (item == "::<=0")
                {
                    if (isNumber ? Convert.ToDouble(Value) <= 0 : text == "") return true;
                }
                else if (isNumber && double.TryParse(item, NumberStyles.Float, CultureInfo.InvariantCulture, out number))
                {
                    if (Convert.ToDouble(Value) == number) return true;
                }
                else if (string.Equals(item, text, StringComparison.OrdinalIgnoreCase))
                {
                    return true;
                }
            }
            return false;
        }
    }
}
