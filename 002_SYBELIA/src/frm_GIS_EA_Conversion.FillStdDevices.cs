using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace SYBELIA
{
    public partial class frm_GIS_EA_Conversion : System.Windows.Forms.Form
    {
        private void FillStdTblSec(ESRI.ArcGIS.Geodatabase.IFeatureCursor FeatCursor, string DomainField, string DomainCode)
        {
            try
            {
                // Find all the sections
                ESRI.ArcGIS.Geodatabase.IFeature OLevelFeat = null;

                OLevelFeat = FeatCursor.NextFeature();
                string StdSecCircuitId = "";
                ESRI.ArcGIS.Geometry.IPoint OLevelPoint = null;
                string tstSDH00 = default;
                int StdSecLoc = 1;
                int RelationTracker = mSubTracker;
                string CircuitIdField = GetSetupValue(mdl_GIS_EA_Globals.g_SecArray[StdSecLoc]);
                bool CircuitIdIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_SecArray[StdSecLoc]);
                StdSecLoc = StdSecLoc + 1;
                string DeviceType = "";
                string Phase = "";
                bool PhaseIsField = true;
                bool APhase = true;
                bool BPhase = true;
                bool CPhase = true;
                System.Data.DataRowView DataViewNewRow = null;
                ESRI.ArcGIS.Geometry.IGeometry LatLongOut = null;
                ESRI.ArcGIS.Geometry.IGeometry LatLongOut1 = null;
                string PhaseFromField = "";
                string PhaseCode = "";
                DeviceType = "10";
                Phase = GetSetupValue(mdl_GIS_EA_Globals.g_SecArray[StdSecLoc]);
                PhaseIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_SecArray[StdSecLoc]);
                StdSecLoc = StdSecLoc + 1;
                string CircuitIdFieldName = ParseFieldName(CircuitIdField, 0);
                while (OLevelFeat != null)
                {
                    APhase = true;
                    BPhase = true;
                    CPhase = true;
                    if (!(string.IsNullOrEmpty(DomainField) | string.IsNullOrEmpty(DomainCode)))
                    {
                        tstSDH00 = OLevelFeat.get_Value(OLevelFeat.Fields.FindField(DomainField)).ToString();
                    }
                    else
                    {
                        tstSDH00 = "";
                    }

                    if (DomainCode == tstSDH00)
                    {
                        if (CircuitIdIsField)
                        {
                            StdSecCircuitId = "SEC" + OLevelFeat.get_Value(OLevelFeat.Fields.FindField(CircuitIdFieldName)).ToString();
                        }
                        else
                        {
                            StdSecCircuitId = "SEC" + CircuitIdFieldName;
                        }

                        OLevelPoint = (ESRI.ArcGIS.Geometry.IPoint)OLevelFeat.Shape;
                        DataViewNewRow = DataViewStd.AddNew();
                        DataViewNewRow["X11"] = CurrentSubstationID; // Substation ID
                        DataViewNewRow["A0"] = RelationTracker; // Relational Id
                        DataViewNewRow["A1"] = StdSecCircuitId; // Section name
                        DataViewNewRow["A2"] = DeviceType; // Device Type
                        DataViewNewRow["A4"] = "";
                        LatLongOut = OLevelFeat.ShapeCopy;
                        DataViewNewRow["Lat"] = GetLatLong(LatLongOut, "Lat", OLevelFeat); // Lat
                        LatLongOut1 = OLevelFeat.ShapeCopy;
                        DataViewNewRow["Long"] = GetLatLong(LatLongOut1, "Long", OLevelFeat); // Long
                        DataViewNewRow["A6"] = decimal.Round((decimal)OLevelPoint.X, mXYTolerance, MidpointRounding.AwayFromZero); // X
                        DataViewNewRow["A7"] = decimal.Round((decimal)OLevelPoint.Y, mXYTolerance, MidpointRounding.AwayFromZero); // Y
                        DataViewNewRow["A8"] = ""; // Base Struct.

                        if (PhaseIsField)
                        {
                            if (Phase == "***  Phase Based On Descriptions ***")
                            {
                                if (!APhase & !BPhase & !CPhase)
                                {
                                    PhaseCode = "7";
                                }
                                else if (APhase & !BPhase & !CPhase)
                                {
                                    PhaseCode = "1";
                                }
                                else if (!APhase & BPhase & !CPhase)
                                {
                                    PhaseCode = "2";
                                }
                                else if (!APhase & !BPhase & CPhase)
                                {
                                    PhaseCode = "3";
                                }
                                else if (APhase & BPhase & !CPhase)
                                {
                                    PhaseCode = "4";
                                }
                                else if (APhase & !BPhase & CPhase)
                                {
                                    PhaseCode = "5";
                                }
                                else if (!APhase & BPhase & CPhase)
                                {
                                    PhaseCode = "6";
                                }
                                else if (APhase & BPhase & CPhase)
                                {
                                    PhaseCode = "7";
                                }
                            }
                            else if (Phase == "*** Upline Section Phase Configuration ***")
                            {
                                PhaseCode = "7";
                            }
                            else
                            {
                                PhaseCode = OLevelFeat.get_Value(OLevelFeat.Fields.FindField(Phase)).ToString();
                            }
                        }
                        else
                        {
                            PhaseCode = Phase;
                        }

                        if (string.IsNullOrEmpty(PhaseCode) | PhaseCode == " " | Information.IsDBNull(PhaseCode))
                        {
                            DataViewNewRow["A3"] = "7";
                        }
                        else
                        {
                            DataViewNewRow["A3"] = PhaseCode;
                        }

                        PhaseFromField = DataViewNewRow["A3"].ToString();
                        if (Microsoft.VisualBasic.CompilerServices.StringType.StrLikeBinary(PhaseFromField, "[A-C]*"))
                        {
                            PhaseFromField = mdl_GIS_EA_Globals.PhaseLetterToNumber(PhaseFromField);
                            DataViewNewRow["A3"] = PhaseFromField;
                        }

                        FillCoordTblPoints(OLevelPoint, StdSecCircuitId, "");
                        DataViewNewRow.EndEdit();
                    }

                    OLevelFeat = FeatCursor.NextFeature();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("FillStdTblSec " + ex.Message);
            }
        }

        private void FillStdTblOCD(ESRI.ArcGIS.Geodatabase.IFeatureCursor FeatCursor, string DomainField, string DomainCode)
        {
            try
            {
                ESRI.ArcGIS.Geodatabase.IFeature OLevelFeat = null;

                OLevelFeat = FeatCursor.NextFeature();
                string StdOCDCircuitId = "";
                ESRI.ArcGIS.Geometry.IPoint OLevelPoint = null;
                string tstSDH01 = default;
                int StdOCDLoc = 1;
                int RelationTracker = mSubTracker;
                string CircuitIdField = GetSetupValue(mdl_GIS_EA_Globals.g_OCDArray[StdOCDLoc]);
                bool CircuitIdIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_OCDArray[StdOCDLoc]);
                StdOCDLoc = StdOCDLoc + 1;
                string DeviceType = "";
                string Phase = "";
                bool PhaseIsField = true;
                bool APhase = true;
                bool BPhase = true;
                bool CPhase = true;
                System.Data.DataRowView DataViewNewRow = null;
                ESRI.ArcGIS.Geometry.IGeometry LatLongOut = null;
                ESRI.ArcGIS.Geometry.IGeometry LatLongOut1 = null;
                string PhaseFromField = "";
                string PhaseCode = "";
                DeviceType = "10";
                Phase = GetSetupValue(mdl_GIS_EA_Globals.g_OCDArray[StdOCDLoc]);
                PhaseIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_OCDArray[StdOCDLoc]);
                StdOCDLoc = StdOCDLoc + 1;
                string CircuitIdFieldName = ParseFieldName(CircuitIdField, 0);
                while (OLevelFeat != null)
                {
                    APhase = true;
                    BPhase = true;
                    CPhase = true;
                    if (!(string.IsNullOrEmpty(DomainField.ToString()) | string.IsNullOrEmpty(DomainCode.ToString())))
                    {
                        tstSDH01 = OLevelFeat.get_Value(OLevelFeat.Fields.FindField(DomainField)).ToString();
                    }
                    else
                    {
                        tstSDH01 = "";
                    }

                    if (DomainCode == tstSDH01)
                    {
                        if (CircuitIdIsField)
                        {
                            StdOCDCircuitId = "OCD" + OLevelFeat.get_Value(OLevelFeat.Fields.FindField(CircuitIdFieldName)).ToString();
                        }
                        else
                        {
                            StdOCDCircuitId = "OCD" + CircuitIdFieldName;
                        }

                        OLevelPoint = (ESRI.ArcGIS.Geometry.IPoint)OLevelFeat.Shape;
                        DataViewNewRow = DataViewStd.AddNew();
                        DataViewNewRow["X11"] = CurrentSubstationID; // Substation ID
                        DataViewNewRow["A0"] = RelationTracker; // Relational Id
                        DataViewNewRow["A1"] = StdOCDCircuitId; // Section name
                        DataViewNewRow["A2"] = DeviceType; // Device Type
                        DataViewNewRow["A4"] = "";
                        LatLongOut = OLevelFeat.ShapeCopy;
                        DataViewNewRow["Lat"] = GetLatLong(LatLongOut, "Lat", OLevelFeat); // Lat
                        LatLongOut1 = OLevelFeat.ShapeCopy;
                        DataViewNewRow["Long"] = GetLatLong(LatLongOut1, "Long", OLevelFeat); // Long
                        DataViewNewRow["A6"] = decimal.Round((decimal)OLevelPoint.X, mXYTolerance, MidpointRounding.AwayFromZero); // X
                        DataViewNewRow["A7"] = decimal.Round((decimal)OLevelPoint.Y, mXYTolerance, MidpointRounding.AwayFromZero); // Y
                        DataViewNewRow["A8"] = ""; // Base Struct.

                        if (PhaseIsField)
                        {
                            if (Phase == "***  Phase Based On Descriptions ***")
                            {
                                if (!APhase & !BPhase & !CPhase)
                                {
                                    PhaseCode = "7";
                                }
                                else if (APhase & !BPhase & !CPhase)
                                {
                                    PhaseCode = "1";
                                }
                                else if (!APhase & BPhase & !CPhase)
                                {
                                    PhaseCode = "2";
                                }
                                else if (!APhase & !BPhase & CPhase)
                                {
                                    PhaseCode = "3";
                                }
                                else if (APhase & BPhase & !CPhase)
                                {
                                    PhaseCode = "4";
                                }
                                else if (APhase & !BPhase & CPhase)
                                {
                                    PhaseCode = "5";
                                }
                                else if (!APhase & BPhase & CPhase)
                                {
                                    PhaseCode = "6";
                                }
                                else if (APhase & BPhase & CPhase)
                                {
                                    PhaseCode = "7";
                                }
                            }
                            else if (Phase == "*** Upline Section Phase Configuration ***")
                            {
                                PhaseCode = "7";
                            }
                            else
                            {
                                PhaseCode = OLevelFeat.get_Value(OLevelFeat.Fields.FindField(Phase)).ToString();
                            }
                        }
                        else
                        {
                            PhaseCode = Phase;
                        }
                        if (string.IsNullOrEmpty(PhaseCode) | PhaseCode == " " | Information.IsDBNull(PhaseCode))
                        {
                            DataViewNewRow["A3"] = "7";
                        }
                        else
                        {
                            DataViewNewRow["A3"] = PhaseCode;
                        }

                        PhaseFromField = DataViewNewRow["A3"].ToString();
                        if (Microsoft.VisualBasic.CompilerServices.StringType.StrLikeBinary(PhaseFromField, "[A-C]*"))
                        {
                            PhaseFromField = mdl_GIS_EA_Globals.PhaseLetterToNumber(PhaseFromField);
                            DataViewNewRow["A3"] = PhaseFromField;
                        }

                        FillCoordTblPoints(OLevelPoint, StdOCDCircuitId, "");
                        DataViewNewRow.EndEdit();
                    }

                    OLevelFeat = FeatCursor.NextFeature();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("FillStdTblOCD " + ex.Message);
            }
        }

        private void FillStdTblReg(ESRI.ArcGIS.Geodatabase.IFeatureCursor FeatCursor, string DomainField, string DomainCode)
        {
            try
            {
                ESRI.ArcGIS.Geodatabase.IFeature OLevelFeat = null;

                OLevelFeat = FeatCursor.NextFeature();
                string StdRegCircuitId = "";
                ESRI.ArcGIS.Geometry.IPoint OLevelPoint = null;
                string tstSDH02 = default;
                int StdRegLoc = 1;
                int RelationTracker = mSubTracker;
                string CircuitIdField = GetSetupValue(mdl_GIS_EA_Globals.g_RegArray[StdRegLoc]);
                bool CircuitIdIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_RegArray[StdRegLoc]);
                StdRegLoc = StdRegLoc + 1;
                string DeviceType = "";
                string Phase = "";
                bool PhaseIsField = true;
                bool APhase = true;
                bool BPhase = true;
                bool CPhase = true;
                System.Data.DataRowView DataViewNewRow = null;
                ESRI.ArcGIS.Geometry.IGeometry LatLongOut = null;
                ESRI.ArcGIS.Geometry.IGeometry LatLongOut1 = null;
                string PhaseFromField = "";
                string PhaseCode = "";
                DeviceType = "4";
                Phase = GetSetupValue(mdl_GIS_EA_Globals.g_RegArray[StdRegLoc]);
                PhaseIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_RegArray[StdRegLoc]);
                StdRegLoc = StdRegLoc + 1;
                while (OLevelFeat != null)
                {
                    APhase = true;
                    BPhase = true;
                    CPhase = true;
                    if (!(string.IsNullOrEmpty(DomainField.ToString()) | string.IsNullOrEmpty(DomainCode.ToString())))
                    {
                        tstSDH02 = OLevelFeat.get_Value(OLevelFeat.Fields.FindField(DomainField)).ToString();
                    }
                    else
                    {
                        tstSDH02 = "";
                    }

                    if (DomainCode == tstSDH02)
                    {
                        if (CircuitIdIsField)
                        {
                            StdRegCircuitId = "Reg" + OLevelFeat.get_Value(OLevelFeat.Fields.FindField(CircuitIdField)).ToString();
                        }
                        else
                        {
                            StdRegCircuitId = "Reg" + CircuitIdField;
                        }

                        OLevelPoint = (ESRI.ArcGIS.Geometry.IPoint)OLevelFeat.Shape;
                        FillCoordTblPoints(OLevelPoint, StdRegCircuitId, "");
                        DataViewNewRow = DataViewStd.AddNew();
                        DataViewNewRow["X11"] = CurrentSubstationID; // Substation ID
                        DataViewNewRow["A0"] = RelationTracker; // Relational Id
                        DataViewNewRow["A1"] = StdRegCircuitId; // Section name
                        DataViewNewRow["A2"] = DeviceType; // Device Type
                        DataViewNewRow["A4"] = "";
                        LatLongOut = OLevelFeat.ShapeCopy;
                        DataViewNewRow["Lat"] = GetLatLong(LatLongOut, "Lat", OLevelFeat); // Lat
                        LatLongOut1 = OLevelFeat.ShapeCopy;
                        DataViewNewRow["Long"] = GetLatLong(LatLongOut1, "Long", OLevelFeat); // Long
                        DataViewNewRow["A6"] = decimal.Round((decimal)OLevelPoint.X, mXYTolerance, MidpointRounding.AwayFromZero); // X
                        DataViewNewRow["A7"] = decimal.Round((decimal)OLevelPoint.Y, mXYTolerance, MidpointRounding.AwayFromZero); // Y
                        DataViewNewRow["A8"] = ""; // Base Struct.

                        if (PhaseIsField)
                        {
                            if (Phase == "***  Phase Based On Descriptions ***")
                            {
                                if (!APhase & !BPhase & !CPhase)
                                {
                                    PhaseCode = "7";
                                }
                                else if (APhase & !BPhase & !CPhase)
                                {
                                    PhaseCode = "1";
                                }
                                else if (!APhase & BPhase & !CPhase)
                                {
                                    PhaseCode = "2";
                                }
                                else if (!APhase & !BPhase & CPhase)
                                {
                                    PhaseCode = "3";
                                }
                                else if (APhase & BPhase & !CPhase)
                                {
                                    PhaseCode = "4";
                                }
                                else if (APhase & !BPhase & CPhase)
                                {
                                    PhaseCode = "5";
                                }
                                else if (!APhase & BPhase & CPhase)
                                {
                                    PhaseCode = "6";
                                }
                                else if (APhase & BPhase & CPhase)
                                {
                                    PhaseCode = "7";
                                }
                            }
                            else if (Phase == "*** Upline Section Phase Configuration ***")
                            {
                                PhaseCode = "7";
                            }
                            else
                            {
                                PhaseCode = OLevelFeat.get_Value(OLevelFeat.Fields.FindField(Phase)).ToString();
                            }
                        }
                        else
                        {
                            PhaseCode = Phase;
                        }

                        if (string.IsNullOrEmpty(PhaseCode) | PhaseCode == " " | Information.IsDBNull(PhaseCode))
                        {
                            DataViewNewRow["A3"] = "7";
                        }
                        else
                        {
                            DataViewNewRow["A3"] = PhaseCode;
                        }

                        PhaseFromField = DataViewNewRow["A3"].ToString();
                        if (Microsoft.VisualBasic.CompilerServices.StringType.StrLikeBinary(PhaseFromField, "[A-C]*"))
                        {
                            PhaseFromField = mdl_GIS_EA_Globals.PhaseLetterToNumber(PhaseFromField);
                            DataViewNewRow["A3"] = PhaseFromField;
                        }

                        DataViewNewRow.EndEdit();
                    }

                    OLevelFeat = FeatCursor.NextFeature();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("FillStdTblReg " + ex.Message);
            }
        }

        private void FillStdTblCap(ESRI.ArcGIS.Geodatabase.IFeatureCursor FeatCursor, string DomainField, string DomainCode)
        {
            try
            {
                ESRI.ArcGIS.Geodatabase.IFeature OLevelFeat = null;

                OLevelFeat = FeatCursor.NextFeature();
                string StdCapCircuitId = "";
                ESRI.ArcGIS.Geometry.IPoint OLevelPoint = null;
                string tstSDH03 = default;
                int StdCapLoc = 1;
                int RelationTracker = mSubTracker;
                string CircuitIdField = GetSetupValue(mdl_GIS_EA_Globals.g_CapArray[StdCapLoc]);
                bool CircuitIdIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_CapArray[StdCapLoc]);
                StdCapLoc = StdCapLoc + 1;
                string DeviceType = "";
                string Phase = "";
                bool PhaseIsField = true;
                bool APhase = true;
                bool BPhase = true;
                bool CPhase = true;
                System.Data.DataRowView DataViewNewRow = null;
                ESRI.ArcGIS.Geometry.IGeometry LatLongOut = null;
                ESRI.ArcGIS.Geometry.IGeometry LatLongOut1 = null;
                string PhaseFromField = "";
                string PhaseCode = "";
                DeviceType = "2";
                Phase = GetSetupValue(mdl_GIS_EA_Globals.g_CapArray[StdCapLoc]);
                PhaseIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_CapArray[StdCapLoc]);
                StdCapLoc = StdCapLoc + 1;
                while (OLevelFeat != null)
                {
                    APhase = true;
                    BPhase = true;
                    CPhase = true;
                    if (!(string.IsNullOrEmpty(DomainField.ToString()) | string.IsNullOrEmpty(DomainCode.ToString())))
                    {
                        tstSDH03 = OLevelFeat.get_Value(OLevelFeat.Fields.FindField(DomainField)).ToString();
                    }
                    else
                    {
                        tstSDH03 = "";
                    }

                    if (DomainCode == tstSDH03)
                    {
                        if (CircuitIdIsField)
                        {
                            StdCapCircuitId = "Cap" + OLevelFeat.get_Value(OLevelFeat.Fields.FindField(CircuitIdField)).ToString();
                        }
                        else
                        {
                            StdCapCircuitId = "Cap" + CircuitIdField;
                        }

                        OLevelPoint = (ESRI.ArcGIS.Geometry.IPoint)OLevelFeat.Shape;
                        FillCoordTblPoints(OLevelPoint, StdCapCircuitId, "");
                        DataViewNewRow = DataViewStd.AddNew();
                        DataViewNewRow["X11"] = CurrentSubstationID; // Substation ID
                        DataViewNewRow["A0"] = RelationTracker; // Relational Id
                        DataViewNewRow["A1"] = StdCapCircuitId; // Section name
                        DataViewNewRow["A2"] = DeviceType; // Device Type
                        DataViewNewRow["A4"] = "";
                        LatLongOut = OLevelFeat.ShapeCopy;
                        DataViewNewRow["Lat"] = GetLatLong(LatLongOut, "Lat", OLevelFeat); // Lat
                        LatLongOut1 = OLevelFeat.ShapeCopy;
                        DataViewNewRow["Long"] = GetLatLong(LatLongOut1, "Long", OLevelFeat); // Long
                        DataViewNewRow["A6"] = decimal.Round((decimal)OLevelPoint.X, mXYTolerance, MidpointRounding.AwayFromZero); // X
                        DataViewNewRow["A7"] = decimal.Round((decimal)OLevelPoint.Y, mXYTolerance, MidpointRounding.AwayFromZero); // Y
                        DataViewNewRow["A8"] = ""; // Base Struct.

                        if (PhaseIsField)
                        {
                            if (Phase == "***  Phase Based On Descriptions ***")
                            {
                                if (!APhase & !BPhase & !CPhase)
                                {
                                    PhaseCode = "7";
                                }
                                else if (APhase & !BPhase & !CPhase)
                                {
                                    PhaseCode = "1";
                                }
                                else if (!APhase & BPhase & !CPhase)
                                {
                                    PhaseCode = "2";
                                }
                                else if (!APhase & !BPhase & CPhase)
                                {
                                    PhaseCode = "3";
                                }
                                else if (APhase & BPhase & !CPhase)
                                {
                                    PhaseCode = "4";
                                }
                                else if (APhase & !BPhase & CPhase)
                                {
                                    PhaseCode = "5";
                                }
                                else if (!APhase & BPhase & CPhase)
                                {
                                    PhaseCode = "6";
                                }
                                else if (APhase & BPhase & CPhase)
                                {
                                    PhaseCode = "7";
                                }
                            }
                            else if (Phase == "*** Upline Section Phase Configuration ***")
                            {
                                PhaseCode = "7";
                            }
                            else
                            {
                                PhaseCode = OLevelFeat.get_Value(OLevelFeat.Fields.FindField(Phase)).ToString();
                            }
                        }
                        else
                        {
                            PhaseCode = Phase;
                        }

                        if (string.IsNullOrEmpty(PhaseCode) | PhaseCode == " " | Information.IsDBNull(PhaseCode))
                        {
                            DataViewNewRow["A3"] = "7";
                        }
                        else
                        {
                            DataViewNewRow["A3"] = PhaseCode;
                        }

                        PhaseFromField = DataViewNewRow["A3"].ToString();
                        if (Microsoft.VisualBasic.CompilerServices.StringType.StrLikeBinary(PhaseFromField, "[A-C]*"))
                        {
                            PhaseFromField = mdl_GIS_EA_Globals.PhaseLetterToNumber(PhaseFromField);
                            DataViewNewRow["A3"] = PhaseFromField;
                        }

                        DataViewNewRow.EndEdit();
                    }

                    OLevelFeat = FeatCursor.NextFeature();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("FillStdTblCap " + ex.Message);
            }
        }

        private void FillStdTblXfmr(ESRI.ArcGIS.Geodatabase.IFeatureCursor FeatCursor, string DomainField, string DomainCode)
        {
            try
            {
                ESRI.ArcGIS.Geodatabase.IFeature OLevelFeat = null;

                OLevelFeat = FeatCursor.NextFeature();
                string StdXfmrCircuitId = "";
                ESRI.ArcGIS.Geometry.IPoint OLevelPoint = null;
                string tstSDH04 = default;
                int StdXfmrLoc = 1;
                int RelationTracker = mSubTracker;
                string CircuitIdField = GetSetupValue(mdl_GIS_EA_Globals.g_XfmrArray[StdXfmrLoc]);
                bool CircuitIdIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_XfmrArray[StdXfmrLoc]);
                StdXfmrLoc = StdXfmrLoc + 1;
                string DeviceType = "";
                string Phase = "";
                bool PhaseIsField = true;
                bool APhase = true;
                bool BPhase = true;
                bool CPhase = true;
                System.Data.DataRowView DataViewNewRow = null;
                ESRI.ArcGIS.Geometry.IGeometry LatLongOut = null;
                ESRI.ArcGIS.Geometry.IGeometry LatLongOut1 = null;
                string PhaseFromField = "";
                string PhaseCode = "";
                DeviceType = "5";
                Phase = GetSetupValue(mdl_GIS_EA_Globals.g_XfmrArray[StdXfmrLoc]);
                PhaseIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_XfmrArray[StdXfmrLoc]);
                StdXfmrLoc = StdXfmrLoc + 1;
                while (OLevelFeat != null)
                {
                    APhase = true;
                    BPhase = true;
                    CPhase = true;
                    if (!(string.IsNullOrEmpty(DomainField.ToString()) | string.IsNullOrEmpty(DomainCode.ToString())))
                    {
                        tstSDH04 = OLevelFeat.get_Value(OLevelFeat.Fields.FindField(DomainField)).ToString();
                    }
                    else
                    {
                        tstSDH04 = "";
                    }

                    if (DomainCode == tstSDH04)
                    {
                        if (CircuitIdIsField)
                        {
                            StdXfmrCircuitId = "Xfmr" + OLevelFeat.get_Value(OLevelFeat.Fields.FindField(CircuitIdField)).ToString();
                        }
                        else
                        {
                            StdXfmrCircuitId = "Xfmr" + CircuitIdField;
                        }

                        OLevelPoint = (ESRI.ArcGIS.Geometry.IPoint)OLevelFeat.Shape;
                        FillCoordTblPoints(OLevelPoint, StdXfmrCircuitId, "");
                        DataViewNewRow = DataViewStd.AddNew();
                        DataViewNewRow["X11"] = CurrentSubstationID; // Substation ID
                        DataViewNewRow["A0"] = RelationTracker; // Relational Id
                        DataViewNewRow["A1"] = StdXfmrCircuitId; // Section name
                        DataViewNewRow["A2"] = DeviceType; // Device Type
                        DataViewNewRow["A4"] = "";
                        LatLongOut = OLevelFeat.ShapeCopy;
                        DataViewNewRow["Lat"] = GetLatLong(LatLongOut, "Lat", OLevelFeat); // Lat
                        LatLongOut1 = OLevelFeat.ShapeCopy;
                        DataViewNewRow["Long"] = GetLatLong(LatLongOut1, "Long", OLevelFeat); // Long
                        DataViewNewRow["A6"] = decimal.Round((decimal)OLevelPoint.X, mXYTolerance, MidpointRounding.AwayFromZero); // X
                        DataViewNewRow["A7"] = decimal.Round((decimal)OLevelPoint.Y, mXYTolerance, MidpointRounding.AwayFromZero); // Y
                        DataViewNewRow["A8"] = ""; // Base Struct.

                        if (PhaseIsField)
                        {
                            if (Phase == "***  Phase Based On Descriptions ***")
                            {
                                if (!APhase & !BPhase & !CPhase)
                                {
                                    PhaseCode = "7";
                                }
                                else if (APhase & !BPhase & !CPhase)
                                {
                                    PhaseCode = "1";
                                }
                                else if (!APhase & BPhase & !CPhase)
                                {
                                    PhaseCode = "2";
                                }
                                else if (!APhase & !BPhase & CPhase)
                                {
                                    PhaseCode = "3";
                                }
                                else if (APhase & BPhase & !CPhase)
                                {
                                    PhaseCode = "4";
                                }
                                else if (APhase & !BPhase & CPhase)
                                {
                                    PhaseCode = "5";
                                }
                                else if (!APhase & BPhase & CPhase)
                                {
                                    PhaseCode = "6";
                                }
                                else if (APhase & BPhase & CPhase)
                                {
                                    PhaseCode = "7";
                                }
                            }
                            else if (Phase == "*** Upline Section Phase Configuration ***")
                            {
                                PhaseCode = "7";
                            }
                            else
                            {
                                PhaseCode = OLevelFeat.get_Value(OLevelFeat.Fields.FindField(Phase)).ToString();
                            }
                        }
                        else
                        {
                            PhaseCode = Phase;
                        }

                        if (string.IsNullOrEmpty(PhaseCode) | PhaseCode == " " | Information.IsDBNull(PhaseCode))
                        {
                            DataViewNewRow["A3"] = "7";
                        }
                        else
                        {
                            DataViewNewRow["A3"] = PhaseCode;
                        }

                        PhaseFromField = DataViewNewRow["A3"].ToString();
                        if (Microsoft.VisualBasic.CompilerServices.StringType.StrLikeBinary(PhaseFromField, "[A-C]*"))
                        {
                            PhaseFromField = mdl_GIS_EA_Globals.PhaseLetterToNumber(PhaseFromField);
                            DataViewNewRow["A3"] = PhaseFromField;
                        }

                        DataViewNewRow.EndEdit();
                    }

                    OLevelFeat = FeatCursor.NextFeature();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("FillStdTblXfmr " + ex.Message);
            }
        }
    }
}
