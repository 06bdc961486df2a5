/*
 * Turns ArcGIS features into rows of the form's standard, coordinate and midpoint tables, one
 * method per kind of device. Each FillStdTbl method reads its setup entries from a global array,
 * starting at index 1. For each entry it decides whether the setup value is a feature field name
 * or a fixed value. It then walks its feature cursor to the end and adds one DataViewStd row for
 * each feature that passes the domain filter. Line features also send their end points and inner
 * vertices through FillMptAndCoordTbls, and point features send their location to
 * FillCoordTblPoints. All methods share DataViewStd, mSubTracker, CurrentSubstationID and
 * mXYTolerance; any exception shows a message box and stops that method's loop.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Drawing;
using System.Windows.Forms;

namespace SYBELIA
{
	public partial class frm_GIS_EA_Conversion : System.Windows.Forms.Form
	{
		/// <summary>
		/// Handles line features with the g_SC1Array setup. Entries 1 to 3 give the circuit number,
		/// the phase count and the phase configuration, each either a field name or a fixed value.
		/// </summary>
		private void FillStdTblSC1(ESRI.ArcGIS.Geodatabase.IFeatureCursor FeatCursor, string DomainField, string DomainCode)
		{
			try {

				//Dimension Variables
				ESRI.ArcGIS.Geodatabase.IFeature rFeature = FeatCursor.NextFeature();
				ESRI.ArcGIS.Geometry.ICurve cur;
				string FieldDomain;

				//Dimension variables from setup
				int i = 1;
				// Read once, so every row written by this call carries the same tracker value in
				// A0.
				int mSubTrackerLocal = this.mSubTracker;
				string mConNoTmp = GetSetupValue(mdl_GIS_EA_Globals.g_SC1Array[i]);
				bool mConNoTmpIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_SC1Array[i]);
				i += 1;
				string mPhaseTmp = GetSetupValue(mdl_GIS_EA_Globals.g_SC1Array[i]);
				bool mPhaseTmpIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_SC1Array[i]);
				i += 1;
				string mConSecPhaseTmp = GetSetupValue(mdl_GIS_EA_Globals.g_SC1Array[i]);
				bool mConSecPhaseTmpIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_SC1Array[i]);
				i += 1;

				// The phase setup value is split in three: the field to read (part 0), the codes
				// that count as single-phase (part 1) and the codes that count as multi-phase
				// (part 2).
				string mPhaseFieldTmp = ParseFieldName(mPhaseTmp, 0);
				string[] mSinglePhasePhaseCodes = ParseTypes(mPhaseTmp, 1);
				string[] mMulitPhasePhaseCodes = ParseTypes(mPhaseTmp, 2);
				string CircuitNumString;
				System.Data.DataRowView drow;
				string Numstring, PhaseString, PhaseNumber;
				ESRI.ArcGIS.Geometry.IGeometry latShape;
				ESRI.ArcGIS.Geometry.IGeometry longShape;


				// When no code list is given, "0" is taken as the single-phase code and "1" as the
				// multi-phase code.
				if (mSinglePhasePhaseCodes[0] == "") {
					mSinglePhasePhaseCodes[0] = "0";
				}
				if (mMulitPhasePhaseCodes[0] == "") {
					mMulitPhasePhaseCodes[0] = "1";
				}

				while (!(rFeature == null)) {
					// The filter applies only when both DomainField and DomainCode are set; the
					// feature's value must then equal DomainCode. Otherwise FieldDomain is empty,
					// and features pass only when DomainCode is empty too.
					if (!((DomainField != "") && (DomainCode != ""))) {
						FieldDomain = Convert.ToString("");
					} else {
						FieldDomain = Convert.ToString(rFeature.get_Value(rFeature.Fields.FindField(DomainField)));
					}
					if (DomainCode == FieldDomain) {
						// The shape is cast to a curve, so the cursor must deliver line features;
						// a point would throw and end the loop.
						cur = (ESRI.ArcGIS.Geometry.ICurve)rFeature.Shape;
						//Get CircuitNumber
						if (mConNoTmpIsField) {
							// The id is the prefix followed directly by the field value or the
							// fixed text; a field value of 12 gives "SC112". The same id links
							// this row to its coordinate and midpoint rows.
							CircuitNumString = "SC1" + rFeature.get_Value(rFeature.Fields.FindField(mConNoTmp));
						} else {
							CircuitNumString = "SC1" + mConNoTmp;
						}
						//Write line to MPT, Coord Table
						FillMptAndCoordTbls(cur, (ESRI.ArcGIS.Geometry.IGeometryCollection)cur, CircuitNumString);
						//Write line to Std. Table
						drow = this.DataViewStd.AddNew();
						// X11 holds the substation, A0 the tracker and A1 the section id built
						// above.
						drow["X11"] = CurrentSubstationID;
						drow["A0"] = mSubTrackerLocal;
						drow["A1"] = CircuitNumString;
						Numstring = "";
						// A field value found in the single-phase list becomes "1" and one found
						// in the multi-phase list becomes "3". A value in neither list is kept as
						// read, so "2" stays "2".
						if (mPhaseTmpIsField) {
							Numstring = Convert.ToString(rFeature.get_Value(rFeature.Fields.FindField(mPhaseFieldTmp)));
							if (Array.IndexOf(mSinglePhasePhaseCodes, Numstring) > -1) {
								Numstring = "1";
							} else if (Array.IndexOf(mMulitPhasePhaseCodes, Numstring) > -1) {
								Numstring = "3";
							}
						} else {
							//if no field is entered
							if ((mPhaseTmp == "0")) {
								Numstring = "1";
							} else if ((mPhaseTmp == "1")) {
								Numstring = "3";
							} else {
								Numstring = "1";
							}
						}
						// An empty or single-space phase count falls back to "1".
						if (!((Numstring == "") || (Numstring == " ")) & !Information.IsDBNull(Numstring)) {
							drow["A2"] = Numstring;
						} else {
							drow["A2"] = "1";
						}

						PhaseString = "";
						if (mConSecPhaseTmpIsField) {
							// This placeholder text means no field was picked, and it is written
							// unchanged as the configuration.
							if (mConSecPhaseTmp == "*** Con Section Phase Configuration ***") {
								PhaseString = mConSecPhaseTmp;
							} else {
								PhaseString = ((object)rFeature.get_Value(rFeature.Fields.FindField(mConSecPhaseTmp))).ToString();
							}
						} else {
							PhaseString = mConSecPhaseTmp;
						}
						// An empty or single-space configuration falls back to "7", the code for
						// all three phases.
						if (!((PhaseString == "") || (PhaseString == " ")) & !Information.IsDBNull(PhaseString)) {
							drow["A3"] = PhaseString;
						} else {
							drow["A3"] = "7";
						}

						PhaseNumber = drow["A3"].ToString();
						// StrLike with a binary compare matches text whose first character is an
						// uppercase A, B or C. Such letters are turned into a phase code by
						// PhaseLetterToNumber, so "AB" is converted but "ab" is kept as text.
						if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(PhaseNumber, "[A-C]*", Microsoft.VisualBasic.CompareMethod.Binary)) {
							PhaseNumber = mdl_GIS_EA_Globals.PhaseLetterToNumber(PhaseNumber);
							drow["A3"] = PhaseNumber;
						}

						drow["A4"] = "";
						// Each GetLatLong call gets its own fresh ShapeCopy, so anything one call
						// does to its geometry cannot affect the other.
						latShape = rFeature.ShapeCopy;
						drow["Lat"] = GetLatLong(latShape, "Lat", rFeature);
						longShape = rFeature.ShapeCopy;
						drow["Long"] = GetLatLong(longShape, "Long", rFeature);
						// The row's X/Y is the curve's end point, rounded to mXYTolerance decimals
						// with halves rounded up in size. With 3 decimals, 123.4565 becomes
						// 123.457 and -2.0005 becomes -2.001.
						drow["A6"] = decimal.Round((decimal)cur.ToPoint.X, mXYTolerance, MidpointRounding.AwayFromZero);
						drow["A7"] = decimal.Round((decimal)cur.ToPoint.Y, mXYTolerance, MidpointRounding.AwayFromZero);
						drow["A8"] = "";
						// EndEdit commits the new row to the view; the next AddNew starts a fresh
						// one.
						drow.EndEdit();
					}
					// Every feature, even a filtered-out one, moves the cursor on; a null result
					// ends the loop.
					rFeature = FeatCursor.NextFeature();
				}

			} catch (Exception ex) {
				// Because the try wraps the whole loop, the first failing feature stops all
				// remaining features of this cursor.
				System.Windows.Forms.MessageBox.Show("Error: FillStdTblSC1 " + '\r' + ex.ToString());
			}
		}
		/// <summary>
		/// Works the same way as FillStdTblSC1 but reads g_SC2Array and prefixes section ids with
		/// "SC2".
		/// </summary>
		private void FillStdTblSC2(ESRI.ArcGIS.Geodatabase.IFeatureCursor FeatCursor, string DomainField, string DomainCode)
		{
			try {
				//Dimension Variables
				ESRI.ArcGIS.Geodatabase.IFeature rFeature = FeatCursor.NextFeature();
				ESRI.ArcGIS.Geometry.ICurve cur;
				string FieldDomain;

				//Dimension variables from setup
				int i = 1;
				// Copied once, so all rows of this call share one A0 value.
				int mSubTrackerLocal = this.mSubTracker;
				string mConNoTmp = GetSetupValue(mdl_GIS_EA_Globals.g_SC2Array[i]);
				bool mConNoTmpIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_SC2Array[i]);
				i += 1;
				string mPhaseTmp = GetSetupValue(mdl_GIS_EA_Globals.g_SC2Array[i]);
				bool mPhaseTmpIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_SC2Array[i]);
				i += 1;
				string mConSecPhaseTmp = GetSetupValue(mdl_GIS_EA_Globals.g_SC2Array[i]);
				bool mConSecPhaseTmpIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_SC2Array[i]);
				i += 1;

				// Part 0 of the phase setup is the field name; parts 1 and 2 are the single-phase
				// and multi-phase code lists.
				string mPhaseFieldTmp = ParseFieldName(mPhaseTmp, 0);
				string[] mSinglePhasePhaseCodes = ParseTypes(mPhaseTmp, 1);
				string[] mMulitPhasePhaseCodes = ParseTypes(mPhaseTmp, 2);
				string CircuitNumString;
				System.Data.DataRowView drow;
				string Numstring, PhaseString, PhaseNumber;
				ESRI.ArcGIS.Geometry.IGeometry latShape;
				ESRI.ArcGIS.Geometry.IGeometry longShape;


				// Empty code lists default to "0" for single-phase and "1" for multi-phase.
				if (mSinglePhasePhaseCodes[0] == "") {
					mSinglePhasePhaseCodes[0] = "0";
				}
				if (mMulitPhasePhaseCodes[0] == "") {
					mMulitPhasePhaseCodes[0] = "1";
				}

				while (!(rFeature == null)) {
					// Both filter arguments must be set for the feature's field to be compared;
					// otherwise only an empty DomainCode lets features through.
					if (!((DomainField != "") && (DomainCode != ""))) {
						FieldDomain = Convert.ToString("");
					} else {
						FieldDomain = Convert.ToString(rFeature.get_Value(rFeature.Fields.FindField(DomainField)));
					}
					if (DomainCode == FieldDomain) {
						cur = (ESRI.ArcGIS.Geometry.ICurve)rFeature.Shape;
						//Get CircuitNumber
						if (mConNoTmpIsField) {
							// A field value of 7 gives the id "SC27".
							CircuitNumString = "SC2" + rFeature.get_Value(rFeature.Fields.FindField(mConNoTmp));
						} else {
							CircuitNumString = "SC2" + mConNoTmp;
						}
						//Write line to MPT, Coord Table
						FillMptAndCoordTbls(cur, (ESRI.ArcGIS.Geometry.IGeometryCollection)cur, CircuitNumString);
						//Write line to Std. Table
						drow = this.DataViewStd.AddNew();
						drow["X11"] = CurrentSubstationID;
						drow["A0"] = mSubTrackerLocal;
						drow["A1"] = CircuitNumString;
						Numstring = "";
						// A phase value found in neither code list passes through unchanged into
						// A2.
						if (mPhaseTmpIsField) {
							Numstring = Convert.ToString(rFeature.get_Value(rFeature.Fields.FindField(mPhaseFieldTmp)));
							if (Array.IndexOf(mSinglePhasePhaseCodes, Numstring) > -1) {
								Numstring = "1";
							} else if (Array.IndexOf(mMulitPhasePhaseCodes, Numstring) > -1) {
								Numstring = "3";
							}
						} else {
							//if no field is entered
							if ((mPhaseTmp == "0")) {
								Numstring = "1";
							} else if ((mPhaseTmp == "1")) {
								Numstring = "3";
							} else {
								Numstring = "1";
							}
						}
						// Blank counts become "1".
						if (!((Numstring == "") || (Numstring == " ")) & !Information.IsDBNull(Numstring)) {
							drow["A2"] = Numstring;
						} else {
							drow["A2"] = "1";
						}

						PhaseString = "";
						if (mConSecPhaseTmpIsField) {
							// The placeholder text is kept as the configuration when it stands
							// where a field name would be.
							if (mConSecPhaseTmp == "*** Con Section Phase Configuration ***") {
								PhaseString = mConSecPhaseTmp;
							} else {
								PhaseString = ((object)rFeature.get_Value(rFeature.Fields.FindField(mConSecPhaseTmp))).ToString();
							}
						} else {
							PhaseString = mConSecPhaseTmp;
						}
						if (!((PhaseString == "") || (PhaseString == " ")) & !Information.IsDBNull(PhaseString)) {
							drow["A3"] = PhaseString;
						} else {
							// A blank configuration defaults to "7".
							drow["A3"] = "7";
						}

						PhaseNumber = drow["A3"].ToString();
						// Only text beginning with uppercase A, B or C is converted to a number.
						if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(PhaseNumber, "[A-C]*", Microsoft.VisualBasic.CompareMethod.Binary)) {
							PhaseNumber = mdl_GIS_EA_Globals.PhaseLetterToNumber(PhaseNumber);
							drow["A3"] = PhaseNumber;
						}

						drow["A4"] = "";
						latShape = rFeature.ShapeCopy;
						drow["Lat"] = GetLatLong(latShape, "Lat", rFeature);
						longShape = rFeature.ShapeCopy;
						drow["Long"] = GetLatLong(longShape, "Long", rFeature);
						// Rounded end point of the curve; the start point is written only to the
						// coordinate table.
						drow["A6"] = decimal.Round((decimal)cur.ToPoint.X, mXYTolerance, MidpointRounding.AwayFromZero);
						drow["A7"] = decimal.Round((decimal)cur.ToPoint.Y, mXYTolerance, MidpointRounding.AwayFromZero);
						drow["A8"] = "";
						drow.EndEdit();
					}
					rFeature = FeatCursor.NextFeature();
				}
			} catch (Exception ex) {
				// A failure here ends processing of the rest of the cursor.
				System.Windows.Forms.MessageBox.Show("Error: FillStdTblSC2 " + '\r' + ex.ToString());
			}
		}
		/// <summary>
		/// Takes only two setup entries from g_LdrArray: the circuit number and the phase
		/// configuration. It has no phase-count entry, since A2 is fixed.
		/// </summary>
		private void FillStdTblLdr(ESRI.ArcGIS.Geodatabase.IFeatureCursor FeatCursor, string DomainField, string DomainCode)
		{
			try {
				//Dimension Variables
				ESRI.ArcGIS.Geodatabase.IFeature rFeature = FeatCursor.NextFeature();
				ESRI.ArcGIS.Geometry.ICurve cur;
				string FieldDomain;

				//Dimension variables from setup
				int i = 1;
				int mSubTrackerLocal = this.mSubTracker;
				string mConNoTmp = GetSetupValue(mdl_GIS_EA_Globals.g_LdrArray[i]);
				bool mConNoTmpIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_LdrArray[i]);
				i += 1;
				// The second entry here is the phase configuration, not a phase count.
				string mPhaseTmp;
				bool mPhaseTmpIsField;
				mPhaseTmp = GetSetupValue(mdl_GIS_EA_Globals.g_LdrArray[i]);
				mPhaseTmpIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_LdrArray[i]);
				i += 1;
				string CircuitNumString;
				// Prefix joined directly to the circuit value, so a fixed value "5" gives "Ldr5".
				string Leader = "Ldr";
				ESRI.ArcGIS.Geometry.IGeometry latShape;
				ESRI.ArcGIS.Geometry.IGeometry longShape;
				System.Data.DataRowView drow;
				string PhaseString, PhaseNumber;

				while (!(rFeature == null)) {
					if (!((DomainField != "") && (DomainCode != ""))) {
						FieldDomain = Convert.ToString("");
					} else {
						// The field value goes through object.ToString here rather than
						// Convert.ToString.
						FieldDomain = ((object)rFeature.get_Value(rFeature.Fields.FindField(DomainField))).ToString();
					}
					if (DomainCode == FieldDomain) {
						cur = (ESRI.ArcGIS.Geometry.ICurve)rFeature.Shape;
						//Get CircuitNumber
						if (mConNoTmpIsField) {
							CircuitNumString = Leader + rFeature.get_Value(rFeature.Fields.FindField(mConNoTmp));
						} else {
							CircuitNumString = Leader + mConNoTmp;
						}
						//Write line to MPT, Coord Table
						FillMptAndCoordTbls(cur, (ESRI.ArcGIS.Geometry.IGeometryCollection)cur, CircuitNumString);
						//Write line to Std. Table
						drow = this.DataViewStd.AddNew();
						drow["A0"] = mSubTrackerLocal;
						drow["X11"] = CurrentSubstationID;
						drow["A1"] = CircuitNumString;
						// The phase count is always "1" for these rows.
						drow["A2"] = "1";
						//Phase
						PhaseString = "";
						if (mPhaseTmpIsField) {
							// The placeholder text is written as the configuration instead of
							// being looked up as a field.
							if (mPhaseTmp == "*** Con Section Phase Configuration ***") {
								PhaseString = mPhaseTmp;
							} else {
								PhaseString = ((object)rFeature.get_Value(rFeature.Fields.FindField(mPhaseTmp))).ToString();
							}
						} else {
							PhaseString = mPhaseTmp;
						}
						if (!((PhaseString == "") || (PhaseString == " ")) & !Information.IsDBNull(PhaseString)) {
							drow["A3"] = PhaseString;
						} else {
							// A blank configuration becomes "7".
							drow["A3"] = "7";
						}

						PhaseNumber = drow["A3"].ToString();
						// Text starting with an uppercase A, B or C is replaced by the number from
						// PhaseLetterToNumber.
						if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(PhaseNumber, "[A-C]*", Microsoft.VisualBasic.CompareMethod.Binary)) {
							PhaseNumber = mdl_GIS_EA_Globals.PhaseLetterToNumber(PhaseNumber);
							drow["A3"] = PhaseNumber;
						}
						drow["A4"] = "";
						latShape = rFeature.ShapeCopy;
						drow["Lat"] = GetLatLong(latShape, "Lat", rFeature);
						longShape = rFeature.ShapeCopy;
						drow["Long"] = GetLatLong(longShape, "Long", rFeature);
						drow["A6"] = decimal.Round((decimal)cur.ToPoint.X, mXYTolerance, MidpointRounding.AwayFromZero);
						drow["A7"] = decimal.Round((decimal)cur.ToPoint.Y, mXYTolerance, MidpointRounding.AwayFromZero);
						drow["A8"] = "";
						drow.EndEdit();
					}
					rFeature = FeatCursor.NextFeature();
				}
			} catch (Exception) {
				// This message leaves out the exception text, unlike the SC1 and SC2 methods.
				System.Windows.Forms.MessageBox.Show("Error: FillStdTblLdr");
			}
		}

		/// <summary>
		/// Writes one DataViewCoords row with the curve's rounded start and end points. It then
		/// adds one DataViewMpt row for each inner vertex of each part, all tagged with SectionID.
		/// Callers pass the same curve object twice, once as ICurve and once as
		/// IGeometryCollection.
		/// </summary>
		private void FillMptAndCoordTbls(ESRI.ArcGIS.Geometry.ICurve Curve, ESRI.ArcGIS.Geometry.IGeometryCollection GeomColl, string SectionID)
		{
			try {
				System.Data.DataRowView drow = this.DataViewCoords.AddNew();
				drow["SectionName"] = SectionID;
				// Start and end points use the same rounding as the standard table, so 10.12345
				// with 2 decimals gives 10.12.
				drow["FromPointX"] = decimal.Round((decimal)Curve.FromPoint.X, mXYTolerance, MidpointRounding.AwayFromZero);
				drow["FromPointY"] = decimal.Round((decimal)Curve.FromPoint.Y, mXYTolerance, MidpointRounding.AwayFromZero);
				drow["ToPointX"] = decimal.Round((decimal)Curve.ToPoint.X, mXYTolerance, MidpointRounding.AwayFromZero);
				drow["ToPointY"] = decimal.Round((decimal)Curve.ToPoint.Y, mXYTolerance, MidpointRounding.AwayFromZero);
				drow.EndEdit();
				// Each part of a multipart line is handled separately.
				for (int k = 0; k <= GeomColl.GeometryCount - 1; k++) {
					ESRI.ArcGIS.Geometry.ISegmentCollection pline = (ESRI.ArcGIS.Geometry.ISegmentCollection)GeomColl.get_Geometry(k);
					int i;
					int SegCount177 = pline.SegmentCount;
					if (!(SegCount177 <= 1)) {
						// Starting at segment 1 skips each part's first vertex, and reading only
						// FromPoint skips its last. Three segments over vertices v0 to v3 give
						// rows for v1 and v2. A part with zero or one segment gives none.
						for (i = 1; i <= SegCount177 - 1; i++) {
							System.Data.DataRowView drow1 = this.DataViewMpt.AddNew();
							drow1["SectionName"] = SectionID;
							// Midpoint coordinates are stored as read, without the mXYTolerance
							// rounding used for the end points.
							drow1["MidPointX"] = pline.get_Segment(i).FromPoint.X;
							drow1["MidPointY"] = pline.get_Segment(i).FromPoint.Y;
							drow1.EndEdit();
						}
					}
				}
			} catch (Exception) {
				// A failure is shown without detail; rows already added for this section remain in
				// the views.
				System.Windows.Forms.MessageBox.Show("Error: FillMptAndCoordTbls");
			}
		}
		/// <summary>
		/// Handles point features with g_RclArray. Entry 1 names the circuit-number source and
		/// entry 2 the phase source. Rating and location go to the standard row, and the point goes
		/// to FillCoordTblPoints.
		/// </summary>
		private void FillStdTblRcl(ESRI.ArcGIS.Geodatabase.IFeatureCursor FeatCursor, string DomainField, string DomainCode)
		{
			try {

				//Dimension Variables
				ESRI.ArcGIS.Geodatabase.IFeature rFeature = FeatCursor.NextFeature();
				string CircuitNumString;
				ESRI.ArcGIS.Geometry.IPoint Point;
				string FieldDomain;

				//Dimension variables from setup
				int i = 1;
				// A single tracker value is used for every row of this call.
				int mSubTrackerLocal = this.mSubTracker;
				string mConNoTmp = GetSetupValue(mdl_GIS_EA_Globals.g_RclArray[i]);
				bool mConNoTmpIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_RclArray[i]);
				i += 1;
				// Every row gets this fixed value in A2.
				string ratingTmp = "10";

				string mDescTmp = GetSetupValue(mdl_GIS_EA_Globals.g_RclArray[i]);
				bool mDescTmpIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_RclArray[i]);
				i += 1;
				// The circuit id uses the field-name part of entry 1, not the raw setup text, in
				// both the field and the fixed-value branch.
				string mFieldDescTmp = ParseFieldName(mConNoTmp, 0);

				string NumString;
				// No phase is read from the data, so the flags stand for all three phases (code 7), as the
				// other devices give for this option.
				bool UpperPhaseBool = true;
				bool LowerPhaseBool = true;
				bool NandPhaseBool = false;
				System.Data.DataRowView drow;
				ESRI.ArcGIS.Geometry.IGeometry latShape;
				ESRI.ArcGIS.Geometry.IGeometry longShape;
				string PhaseString, PhaseNumber;

				while (!(rFeature == null)) {
					if (!((DomainField != "") && (DomainCode != ""))) {
						FieldDomain = Convert.ToString("");
					} else {
						FieldDomain = ((object)rFeature.get_Value(rFeature.Fields.FindField(DomainField))).ToString();
					}
					if (DomainCode == FieldDomain) {
						//Get CircuitNumber
						if (mConNoTmpIsField) {
							// A field value of 3 gives the id "Rcl3".
							CircuitNumString = "Rcl" + rFeature.get_Value(rFeature.Fields.FindField(mFieldDescTmp));
						} else {
							CircuitNumString = "Rcl" + mFieldDescTmp;
						}

						// The shape is cast to a point, so line features would throw and end the
						// loop.
						Point = (ESRI.ArcGIS.Geometry.IPoint)rFeature.Shape;
						//Write line to Std. Table
						drow = this.DataViewStd.AddNew();
						drow["X11"] = CurrentSubstationID;
						drow["A0"] = mSubTrackerLocal;
						drow["A1"] = CircuitNumString;
						drow["A2"] = ratingTmp;
						drow["A4"] = "";
						latShape = rFeature.ShapeCopy;
						drow["Lat"] = GetLatLong(latShape, "Lat", rFeature);
						longShape = rFeature.ShapeCopy;
						drow["Long"] = GetLatLong(longShape, "Long", rFeature);
						// A6/A7 hold the point itself, rounded to mXYTolerance decimals.
						drow["A6"] = decimal.Round((decimal)Point.X, mXYTolerance, MidpointRounding.AwayFromZero);
						drow["A7"] = decimal.Round((decimal)Point.Y, mXYTolerance, MidpointRounding.AwayFromZero);
						drow["A8"] = "";
						NumString = "";
						if (mDescTmpIsField) {
							// The comparison is exact, including the two spaces after the
							// asterisks.
							if (mDescTmp=="***  Phase Based On Descriptions ***") {
								// The three flags pick a code through a table, e.g. upper alone
								// without the third flag gives "5". With the fixed values set
								// above, only the last branch applies.
								if ((!UpperPhaseBool & !LowerPhaseBool & NandPhaseBool)) {
									NumString = "7";
								} else if ((UpperPhaseBool & !LowerPhaseBool & NandPhaseBool)) {
									NumString = "1";
								} else if ((!UpperPhaseBool & LowerPhaseBool & NandPhaseBool)) {
									NumString = "2";
								} else if ((!UpperPhaseBool & !LowerPhaseBool & !NandPhaseBool)) {
									NumString = "3";
								} else if ((UpperPhaseBool & LowerPhaseBool & NandPhaseBool)) {
									NumString = "4";
								} else if ((UpperPhaseBool & !LowerPhaseBool & !NandPhaseBool)) {
									NumString = "5";
								} else if ((!UpperPhaseBool & LowerPhaseBool & !NandPhaseBool)) {
									NumString = "6";
								} else if ((UpperPhaseBool & LowerPhaseBool & !NandPhaseBool)) {
									NumString = "7";
								}
							} else {
								// This placeholder needs no field read and always gives "7".
								if (mDescTmp == "*** Upline Section Phase Configuration ***") {
									NumString = "7";
								} else {
									// Otherwise entry 2 is a field name and its value is the phase
									// text.
									NumString = ((object)rFeature.get_Value(rFeature.Fields.FindField(mDescTmp))).ToString();
								}
							}
						} else {
							NumString = mDescTmp;
						}
						// An empty or single-space phase becomes "7".
						if (!((NumString == "") || (NumString == " ")) & !Information.IsDBNull(NumString)) {
							drow["A3"] = NumString;
						} else {
							drow["A3"] = "7";
						}

						PhaseString = drow["A3"].ToString();
						// Text beginning with an uppercase A, B or C is converted to a phase
						// number; numeric codes are left as they are.
						if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(PhaseString, "[A-C]*", Microsoft.VisualBasic.CompareMethod.Binary)) {
							PhaseNumber = mdl_GIS_EA_Globals.PhaseLetterToNumber(PhaseString);
							drow["A3"] = PhaseNumber;
						}
						// The point is written to the coordinate table under the same id before
						// the standard row is committed.
						FillCoordTblPoints(Point, CircuitNumString, "");
						drow.EndEdit();
					}
					rFeature = FeatCursor.NextFeature();
				}

			} catch (Exception ex) {
				// The first failure shows its message and skips the remaining features.
				System.Windows.Forms.MessageBox.Show("FillStdTblRcl " + ex.Message);
			}
		}

		/// <summary>
		/// Follows FillStdTblRcl step for step but reads g_FuseArray and prefixes ids with "F".
		/// </summary>
		private void FillStdTblFuse(ESRI.ArcGIS.Geodatabase.IFeatureCursor FeatCursor, string DomainField, string DomainCode)
		{
			try {

				//Dimension Variables
				ESRI.ArcGIS.Geodatabase.IFeature rFeature = FeatCursor.NextFeature();
				string CircuitNumString;
				ESRI.ArcGIS.Geometry.IPoint Point;
				string FieldDomain;

				//Dimension variables from setup
				int i = 1;
				int mSubTrackerLocal = this.mSubTracker;
				string mConNoTmp = GetSetupValue(mdl_GIS_EA_Globals.g_FuseArray[i]);
				bool mConNoTmpIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_FuseArray[i]);
				i += 1;
				// A2 is fixed at "10" for every row written here.
				string ratingTmp = "10";

				string mDescTmp = GetSetupValue(mdl_GIS_EA_Globals.g_FuseArray[i]);
				bool mDescTmpIsField = GetSetupIsField(mdl_GIS_EA_Globals.g_FuseArray[i]);
				i += 1;
				// The circuit id is built from this parsed field name, not from mConNoTmp itself.
				string mFieldDescTmp = ParseFieldName(mConNoTmp, 0);

				string NumString;
				// No phase is read from the data, so the flags stand for all three phases (code 7), as the
				// other devices give for this option.
				bool UpperPhaseBool = true;
				bool LowerPhaseBool = true;
				bool NandPhaseBool = false;
				System.Data.DataRowView drow;
				ESRI.ArcGIS.Geometry.IGeometry latShape;
				ESRI.ArcGIS.Geometry.IGeometry longShape;
				string PhaseString, PhaseNumber;

				while (!(rFeature == null)) {
					if (!((DomainField != "") && (DomainCode != ""))) {
						FieldDomain = Convert.ToString("");
					} else {
						FieldDomain = ((object)rFeature.get_Value(rFeature.Fields.FindField(DomainField))).ToString();
					}
					if (DomainCode == FieldDomain) {
						//Get CircuitNumber
						if (mConNoTmpIsField) {
							// A field value of 40 gives "F40".
							CircuitNumString = "F" + rFeature.get_Value(rFeature.Fields.FindField(mFieldDescTmp));
						} else {
							CircuitNumString = "F" + mFieldDescTmp;
						}

						// The cursor must yield point features for this cast to hold.
						Point = (ESRI.ArcGIS.Geometry.IPoint)rFeature.Shape;
						//Write line to Std. Table
						drow = this.DataViewStd.AddNew();
						drow["X11"] = CurrentSubstationID;
						drow["A0"] = mSubTrackerLocal;
						drow["A1"] = CircuitNumString;
						drow["A2"] = ratingTmp;
						drow["A4"] = "";
						latShape = rFeature.ShapeCopy;
						drow["Lat"] = GetLatLong(latShape, "Lat", rFeature);
						longShape = rFeature.ShapeCopy;
						drow["Long"] = GetLatLong(longShape, "Long", rFeature);
						drow["A6"] = decimal.Round((decimal)Point.X, mXYTolerance, MidpointRounding.AwayFromZero);
						drow["A7"] = decimal.Round((decimal)Point.Y, mXYTolerance, MidpointRounding.AwayFromZero);
						drow["A8"] = "";
						NumString = "";
						if (mDescTmpIsField) {
							// The placeholder must match exactly, with two spaces after the
							// opening asterisks.
							if (mDescTmp == "***  Phase Based On Descriptions ***") {
								// Three flags select a code from this table; with the values fixed
								// above the result is "7".
								if ((!UpperPhaseBool & !LowerPhaseBool & NandPhaseBool)) {
									NumString = "7";
								} else if ((UpperPhaseBool & !LowerPhaseBool & NandPhaseBool)) {
									NumString = "1";
								} else if ((!UpperPhaseBool & LowerPhaseBool & NandPhaseBool)) {
									NumString = "2";
								} else if ((!UpperPhaseBool & !LowerPhaseBool & !NandPhaseBool)) {
									NumString = "3";
								} else if ((UpperPhaseBool & LowerPhaseBool & NandPhaseBool)) {
									NumString = "4";
								} else if ((UpperPhaseBool & !LowerPhaseBool & !NandPhaseBool)) {
									NumString = "5";
								} else if ((!UpperPhaseBool & LowerPhaseBool & !NandPhaseBool)) {
									NumString = "6";
								} else if ((UpperPhaseBool & LowerPhaseBool & !NandPhaseBool)) {
									NumString = "7";
								}
							} else {
								// This placeholder gives "7" without reading any field.
								if (mDescTmp == "*** Upline Section Phase Configuration ***") {
									NumString = "7";
								} else {
									NumString = ((object)rFeature.get_Value(rFeature.Fields.FindField(mDescTmp))).ToString();
								}
							}
						} else {
							NumString = mDescTmp;
						}
						// Blank phase text defaults to "7".
						if (!((NumString == "") || (NumString == " ")) & !Information.IsDBNull(NumString)) {
							drow["A3"] = NumString;
						} else {
							drow["A3"] = "7";
						}

						PhaseString = drow["A3"].ToString();
						// Only text beginning with an uppercase A, B or C goes through
						// PhaseLetterToNumber.
						if (Microsoft.VisualBasic.CompilerServices.StringType.StrLike(PhaseString, "[A-C]*", Microsoft.VisualBasic.CompareMethod.Binary)) {
							PhaseNumber = mdl_GIS_EA_Globals.PhaseLetterToNumber(PhaseString);
							drow["A3"] = PhaseNumber;
						}
						// Writes the point under the fuse id before EndEdit commits the standard
						// row.
						FillCoordTblPoints(Point, CircuitNumString, "");
						drow.EndEdit();
					}
					rFeature = FeatCursor.NextFeature();
				}

			} catch (Exception ex) {
				// The error text names the method and stops the rest of the cursor.
				System.Windows.Forms.MessageBox.Show("FillStdTblFuse " + ex.Message);
			}
		}
	}

}
