using ESRI.ArcGIS.Carto;
using ESRI.ArcGIS.Geodatabase;
using ESRI.ArcGIS.Geometry;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Diagnostics;
using System.Windows.Forms;

namespace SYBELIA
{
	public partial class frm_GIS_EA_Conversion : Form
	{
		/// <returns>An array of strings where each string is an element's text of a selected subs node.</returns>
		private string[] GetCheckedSubstations()
		{
			// Grown one slot per checked node, so the result holds only checked children of the
			// root node, in tree order.
			string[] result = null;
			int checkedCount = 0;
			int lastNodeIndex = this.TreeViewSubs.Nodes[0].Nodes.Count - 1;
			for (int i = 0; i <= lastNodeIndex; i++)
			{
				if (this.TreeViewSubs.Nodes[0].Nodes[i].Checked)
				{
					Array.Resize<string>(ref result, checkedCount + 1);
					result[checkedCount] = this.TreeViewSubs.Nodes[0].Nodes[i].Text;
					checkedCount++;
				}
			}
			// Resizing to zero turns a null result into an empty array, so callers get an array
			// even when nothing is checked; the message box is only a warning and the empty array
			// is still returned.
			Array.Resize<string>(ref result, checkedCount);
			if (result.Length == 0)
			{
				Interaction.MsgBox("No Substations were Checked!  Check a Substation and try again.", MsgBoxStyle.OkOnly, "No Subs Checked");
			}
			return result;
		}

		/// <returns>An array of strings where each string is an element's text of a selected Equipment node.</returns>
		private string[] GetCheckedEquip()
		{
			string[] result = null;
			int checkedCount = 0;
			int lastNodeIndex = this.TreeViewSelectEquip.Nodes[0].Nodes.Count - 1;
			for (int i = 0; i <= lastNodeIndex; i++)
			{
				if (this.TreeViewSelectEquip.Nodes[0].Nodes[i].Checked)
				{
					Array.Resize<string>(ref result, checkedCount + 1);
					result[checkedCount] = this.TreeViewSelectEquip.Nodes[0].Nodes[i].Text;
					checkedCount++;
				}
			}
			// Same trimming as for substations: with nothing checked the result becomes an empty
			// array rather than null.
			Array.Resize<string>(ref result, checkedCount);
			if (result.Length == 0)
			{
				Interaction.MsgBox("No Equipment was Checked!  Check 'Substations' and other Conductor/Equipment and try again.", MsgBoxStyle.OkOnly, "No Equipment Checked");
			}
			// Both checks above only warn and carry on. This check is skipped for an empty result,
			// and it assumes 'Substations' is the first child node, so it is found only when it is
			// checked and listed first.
			if (result.Length > 0 && Operators.CompareString(result[0], "Substations", false) != 0)
			{
				Interaction.MsgBox("'Substations' was not Checked!  Check 'Substations' and try again.", MsgBoxStyle.OkOnly, "Substations not Checked");
			}
			string missingItems = "";
			int lastCheckedIndex = result.Length - 1;
			for (int i = 0; i <= lastCheckedIndex; i++)
			{
				string layerSetup = "";
				// Each known item is checked through the first Constant of its setup array. An
				// empty setup value means no layer data, and the item name is collected into the
				// message. Unknown node texts are skipped by the continue.
				switch (result[i])
				{
				case "Substations":
					layerSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[0]);
					break;
				case "Primary Conductors (1)":
					layerSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC1Array[0]);
					break;
				case "Primary Conductors (2)":
					layerSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC2Array[0]);
					break;
				case "Secondary Conductors (1)":
					layerSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_SC1Array[0]);
					break;
				case "Secondary Conductors (2)":
					layerSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_SC2Array[0]);
					break;
				case "Consumer Leaders":
					layerSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_LdrArray[0]);
					break;
				case "Reclosers":
					layerSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_RclArray[0]);
					break;
				case "Fuses":
					layerSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_FuseArray[0]);
					break;
				case "Sectionalizers":
					layerSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_SecArray[0]);
					break;
				case "Other Overcurrent Devices":
					layerSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_OCDArray[0]);
					break;
				case "Regulators":
					layerSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_RegArray[0]);
					break;
				case "Capacitors":
					layerSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_CapArray[0]);
					break;
				case "Transformers":
					layerSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_XfmrArray[0]);
					break;
				case "Switches/Open Points":
					layerSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_SwitchArray[0]);
					break;
				case "Consumers":
					layerSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_ConArray[0]);
					break;
				default:
					continue;
				}
				if (layerSetup == "")
				{
					// Chr(13) puts each missing item on its own line in the message box text.
					missingItems = missingItems + result[i] + Strings.Chr(13);
				}
			}
			string[] checkedOrError;
			if (missingItems != "")
			{
				string messageHeader = "The conductor/equipment listed below was checked but no layer data was found." + Strings.Chr(13) + "Uncheck the applicable conductor/equipment or modify the setup parameters and try again." + Strings.Chr(13) + Strings.Chr(13);
				Interaction.MsgBox(messageHeader + missingItems, MsgBoxStyle.OkOnly, "Process Terminated");
				// Callers get the single element "Error" instead of the checked list when any
				// checked item has no setup value.
				checkedOrError = new string[] { "Error" };
			}
			else
			{
				checkedOrError = result;
			}
			return checkedOrError;
		}

		/// <summary>
		/// Turn the FC names in the setup table into a formal layername.
		/// ReturnText 0 returns owner. 1 returns FCName, 2 returns databasename.
		/// EXAMPLE: FEEDER PRIMARY CONDUCTOR, ESRIDB.FeederPrimaryConductor
		/// </summary>
		/// <param name="Constant">The alias of the Feature Class name in the setup table.</param>
		/// <param name="ReturnText">The index of the comma separated part to return.</param>
		/// <returns>The parsed value from the layer name.</returns>
		private string ParseOutLayerName(string Constant, int ReturnText)
		{
			string result;
			try
			{
				// Without a comma the whole string is the owner, so index 0 returns it and any
				// other index returns an empty string.
				int commaIndex = Constant.IndexOf(",");
				if (commaIndex != -1)
				{
					// The split is on comma plus space. A value written with a bare comma gives
					// one element, so index 1 or 2 throws and falls to the catch, which returns
					// Constant.
					string[] nameParts = Strings.Split(Constant, ", ", -1, CompareMethod.Text);
					switch (ReturnText)
					{
					case 0:
					{
						result = nameParts[0];
						return result;
					}
					case 1:
					{
						result = nameParts[1];
						return result;
					}
					case 2:
					{
						result = nameParts[2];
						return result;
					}
					// An index other than 0, 1 or 2 returns the input unchanged.
					default:
					{
						result = Constant;
						return result;
					}
					}
				}
				else
				{
					if (ReturnText == 0)
					{
						result = Constant;
						return result;
					}
					result = "";
					return result;
				}
			}
			catch (Exception)
			{
				MessageBox.Show("Function ParseOutLayerName " + Constant);
			}
			// Reached only after an exception, for example too few parts for the requested index.
			result = Constant;
			return result;
		}

		/// <param name="Constant">The layers existing value constant from the EA setup.</param>
		/// <returns>True if the layer data is stored in a field, false if it is stored as a data value.</returns>
		private bool GetSetupIsField(string Constant)
		{
			bool result = false;
			try
			{
				// Find needs the view sorted on the searched column. Setting Sort again on each
				// call keeps the lookup correct if other code re-sorts DataView1.
				this.DataView1.Sort = "Constant";
				// When Constant is not found, Find returns -1. Indexing with it throws, the
				// message box shows, and false is returned.
				int rowIndex = this.DataView1.Find(Constant);
				// A DBNull flag is read as false, meaning the setup value is used as a literal
				// value, not as a field name.
				if (!Information.IsDBNull(this.DataView1[rowIndex]["FieldOrConstant"]))
				{
					result = Convert.ToBoolean(this.DataView1[rowIndex]["FieldOrConstant"]);
				}
			}
			catch (Exception)
			{
				MessageBox.Show("Function GetSetupIsField " + Constant);
			}
			return result;
		}

		/// <param name="Constant">The layers existing value's Constant from the EA setup.</param>
		/// <returns>The Value from the setup for a model value, can be NULL, which means FC or field was not found.</returns>
		private string GetSetupValue(string Constant)
		{
			string setupValue = "";
			try
			{
				this.DataView1.Sort = "Constant";
				// When Constant is not found, the row access throws and the method returns an
				// empty string. Callers treat an empty string as "no layer data".
				int rowIndex = this.DataView1.Find(Constant);
				setupValue = this.DataView1[rowIndex]["Value"].ToString();
			}
			catch (Exception)
			{
				MessageBox.Show("Function GetSetupValue " + Constant);
			}
			return setupValue;
		}

		/// <summary>
		/// Reusable function that returns the lat or long of the geometry in params.
		/// It first projects the geometry to Lat/Long, after checking to see if the
		/// geometry is a point.  If it is not a point, it will get the geometry
		/// from the FC before projecting.
		/// </summary>
		/// <param name="_inGeo">The incoming geometry of a feature.  Used for getting spatial reference and geometry type.</param>
		/// <param name="_latOrlong">Determines if we are to return a lat (y) or long (x) value after projection.</param>
		/// <param name="_inFeature">The IFeature that has the geometry being used.</param>
		/// <returns>The long or the lat value of the geometry.</returns>
		private double GetLatLong(IGeometry _inGeo, string _latOrlong, IFeature _inFeature)
		{
			double result = 0.0;
			try
			{
				// A SpatialReferenceEnvironment is created through its ProgID for each call. Code
				// 4326 is the WGS 84 geographic system, so the projected X is longitude and Y is
				// latitude.
				object instance = Interaction.CreateObject("esriGeometry.SpatialReferenceEnvironment");
				ISpatialReferenceFactory spatialReferenceFactory = (ISpatialReferenceFactory)instance;
				IGeographicCoordinateSystem geographicCoordinateSystem = spatialReferenceFactory.CreateGeographicCoordinateSystem(4326);
				IPoint point = new PointClass();
				ISpatialReference targetReference = geographicCoordinateSystem;
				// Lines and other non-point shapes are reduced to the end point of the feature's
				// shape, read as an ICurve. A shape that is not a curve fails the cast and returns
				// 0.
				if (_inGeo.GeometryType != esriGeometryType.esriGeometryPoint)
				{
					ICurve curve = (ICurve)_inFeature.Shape;
					point = curve.ToPoint;
				}
				else
				{
					point = (IPoint)_inGeo;
				}
				IGeometry geometry = point;
				// The point is given the input geometry's spatial reference before projecting.
				// Project needs a known source reference to transform.
				geometry.SpatialReference = _inGeo.SpatialReference;
				geometry.Project(targetReference);
				IPoint projectedPoint = new PointClass();
				projectedPoint = (geometry as IPoint);
				// Only "Lat" and "Long" are recognised and matched by exact case. Any other text,
				// null, or an exception returns 0.0.
				if (_latOrlong != null)
				{
					if (!(_latOrlong == "Lat"))
					{
						if (_latOrlong == "Long")
						{
							result = projectedPoint.X;
						}
					}
					else
					{
						result = projectedPoint.Y;
					}
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message + " Method GetLatLong");
			}
			return result;
		}

		/// <summary>
		/// Fills the Substation tables in the D17 dataview object by looping through a set of records using
		/// the incoming passed featureCursor.  Only those with a domain code that matches the one is set to scan.
		/// </summary>
		/// <param name="FeatCursor">The cursor being passed in used to set the feature object.</param>
		/// <param name="DomainField">The name of the domain field to scan.</param>
		/// <param name="DomainCode">The code for the domain you are scanning.</param>
		private void FillStdTblSub(IFeatureCursor FeatCursor, string DomainField, string DomainCode)
		{
			try
			{
				IFeature feature = FeatCursor.NextFeature();
				while (feature != null)
				{
					string domainValue;
					// A domain filter applies only when both field and code are given. Otherwise
					// domainValue is empty and matches the empty DomainCode, so every feature
					// passes. A non-empty code with an empty field never matches.
					if (DomainField != "" && DomainCode != "")
					{
						domainValue = feature.get_Value(feature.Fields.FindField(DomainField)).ToString();
					}
					else
					{
						domainValue = "";
					}
					if (DomainCode == domainValue)
					{
						string sectionId;
						// The node name is "Sub" plus either the value of the feature field named
						// in the setup, or the setup's literal value.
						if (this.GetSetupIsField(mdl_GIS_EA_Globals.g_SubArray[1]))
						{
							sectionId = "Sub" + feature.get_Value(feature.Fields.FindField(this.GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[1]))).ToString();
						}
						else
						{
							sectionId = "Sub" + this.GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[1]);
						}
						// The cast assumes substation features are points; any other shape throws
						// and ends the whole loop through the catch.
						IPoint point = (IPoint)feature.Shape;
						this.FillCoordTblPoints(point, sectionId, "");
						DataRowView newRow = this.DataViewStd.AddNew();
						newRow["A0"] = this.mSubTracker;
						newRow["A1"] = sectionId;
						newRow["A2"] = "9";
						newRow["A3"] = "7";
						newRow["Lat"] = this.GetLatLong(feature.ShapeCopy, "Lat", feature);
						newRow["Long"] = this.GetLatLong(feature.ShapeCopy, "Long", feature);
						// The projected-space X/Y are rounded to mXYTolerance decimal places with
						// midpoint away from zero. With 2 places, 1234.565 becomes 1234.57.
						newRow["A6"] = decimal.Round((decimal)point.X, this.mXYTolerance, MidpointRounding.AwayFromZero);
						newRow["A7"] = decimal.Round((decimal)point.Y, this.mXYTolerance, MidpointRounding.AwayFromZero);
						string substationId;
						if (this.GetSetupIsField(mdl_GIS_EA_Globals.g_SubArray[2]))
						{
							substationId = feature.get_Value(feature.Fields.FindField(this.GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[2]))).ToString();
						}
						else
						{
							substationId = this.GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[2]);
						}
						// A blank ID writes "0" and leaves CurrentSubstationID as it was. Only a
						// real ID replaces it, so the conductors processed next are tagged with
						// the last non-blank substation.
						if (substationId == "" || substationId == " " || Information.IsDBNull(substationId))
						{
							newRow["X11"] = "0";
						}
						else
						{
							newRow["X11"] = substationId;
							this.CurrentSubstationID = newRow["X11"].ToString();
						}
						newRow.EndEdit();
					}
					feature = FeatCursor.NextFeature();
				}
			}
			catch (Exception)
			{
				MessageBox.Show("FillStdTblSub");
			}
		}

		/// <summary>
		/// Fills the PC1 tables in the D17 dataview object by looping through a set of records using
		/// the incoming passed featureCursor.  Only those with a domain code that matches the one is set to scan.
		/// </summary>
		/// <param name="FeatCursor">The cursor being passed in used to set the feature object.</param>
		/// <param name="DomainField">The name of the domain field to scan.</param>
		/// <param name="DomainCode">The code for the domain you are scanning.</param>
		private void FillStdTblPC1(IFeatureCursor FeatCursor, string DomainField, string DomainCode)
		{
			try
			{
				IFeature feature = FeatCursor.NextFeature();
				int subTracker = this.mSubTracker;
				// Setup values are read once before the loop. Elements 1 to 3 of g_PC1Array give
				// the name source, the phase-type source and the phase source.
				string sectionIdSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC1Array[1]);
				bool sectionIdIsField = this.GetSetupIsField(mdl_GIS_EA_Globals.g_PC1Array[1]);
				string sectionTypeSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC1Array[2]);
				bool sectionTypeIsField = this.GetSetupIsField(mdl_GIS_EA_Globals.g_PC1Array[2]);
				string phaseSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC1Array[3]);
				bool phaseIsField = this.GetSetupIsField(mdl_GIS_EA_Globals.g_PC1Array[3]);
				string sectionTypeField = this.ParseFieldName(sectionTypeSetup, 0);
				string[] overheadTypes = this.ParseTypes(sectionTypeSetup, 1);
				string[] undergroundTypes = this.ParseTypes(sectionTypeSetup, 2);
				// An empty first entry in the parsed type lists falls back to "0" for the first
				// list and "1" for the second, the same literals checked for a constant setup
				// value below.
				if (overheadTypes[0] == "")
				{
					overheadTypes[0] = "0";
				}
				if (undergroundTypes[0] == "")
				{
					undergroundTypes[0] = "1";
				}
				while (feature != null)
				{
					string domainValue;
					if (DomainField != "" && DomainCode != "")
					{
						domainValue = feature.get_Value(feature.Fields.FindField(DomainField)).ToString();
					}
					else
					{
						domainValue = "";
					}
					if (DomainCode == domainValue)
					{
						ICurve curve = (ICurve)feature.Shape;
						string sectionId;
						if (sectionIdIsField)
						{
							sectionId = "PC1" + feature.get_Value(feature.Fields.FindField(sectionIdSetup)).ToString();
						}
						else
						{
							sectionId = "PC1" + sectionIdSetup;
						}
						// The cast to IGeometryCollection assumes a polyline-type shape. Other
						// shapes throw and stop the rest of the cursor.
						this.FillMptAndCoordTbls(curve, (IGeometryCollection)curve, sectionId);
						DataRowView newRow = this.DataViewStd.AddNew();
						// Each conductor takes the ID of the most recently filled substation, so
						// substations must be filled before conductors.
						newRow["X11"] = this.CurrentSubstationID;
						newRow["A0"] = subTracker;
						newRow["A1"] = sectionId;
						string sectionType;
						if (sectionTypeIsField)
						{
							sectionType = feature.get_Value(feature.Fields.FindField(sectionTypeField)).ToString();
							// Field values in the first type list map to "1" and those in the
							// second to "3". A value in neither list is written through unchanged.
							if (Array.IndexOf<string>(overheadTypes, sectionType) != -1)
							{
								sectionType = "1";
							}
							else if (Array.IndexOf<string>(undergroundTypes, sectionType) != -1)
							{
								sectionType = "3";
							}
						}
						else if (sectionTypeSetup == "0")
						{
							sectionType = "1";
						}
						else if (sectionTypeSetup == "1")
						{
							sectionType = "3";
						}
						else
						{
							sectionType = "1";
						}
						if (sectionType == "" || sectionType == " " || Information.IsDBNull(sectionType))
						{
							newRow["A2"] = "1";
						}
						else
						{
							newRow["A2"] = sectionType;
						}
						string phase;
						if (phaseIsField)
						{
							phase = feature.get_Value(feature.Fields.FindField(phaseSetup)).ToString();
						}
						else
						{
							phase = phaseSetup;
						}
						// An empty or single-space phase falls back to "7", the same default used
						// for substations.
						if (phase == "" || phase == " " || Information.IsDBNull(phase))
						{
							newRow["A3"] = "7";
						}
						else
						{
							newRow["A3"] = phase;
						}
						string phaseCode = newRow["A3"].ToString();
						// A phase starting with A, B or C (case-sensitive) is converted by
						// PhaseLetterToNumber. Values already numeric are kept as they are.
						if (Operators.LikeString(phaseCode, "[A-C]*", CompareMethod.Binary))
						{
							phaseCode = mdl_GIS_EA_Globals.PhaseLetterToNumber(phaseCode);
							newRow["A3"] = phaseCode;
						}
						newRow["A4"] = "";
						newRow["Lat"] = this.GetLatLong(feature.ShapeCopy, "Lat", feature);
						newRow["Long"] = this.GetLatLong(feature.ShapeCopy, "Long", feature);
						// Coordinates are taken from the line's end point, matching the point
						// GetLatLong projects for non-point shapes.
						newRow["A6"] = decimal.Round((decimal)curve.ToPoint.X, this.mXYTolerance, MidpointRounding.AwayFromZero);
						newRow["A7"] = decimal.Round((decimal)curve.ToPoint.Y, this.mXYTolerance, MidpointRounding.AwayFromZero);
						newRow["A8"] = "";
						newRow.EndEdit();
					}
					feature = FeatCursor.NextFeature();
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show("FillStdTblPC1 " + ex.Message);
			}
		}

		/// <summary>
		/// Fills the PC2 tables in the D17 dataview object by looping through a set of records using
		/// the incoming passed featureCursor.  Only those with a domain code that matches the one is set to scan.
		/// </summary>
		/// <param name="FeatCursor">The cursor being passed in used to set the feature object.</param>
		/// <param name="DomainField">The name of the domain field to scan.</param>
		/// <param name="DomainCode">The code for the domain you are scanning.</param>
		private void FillStdTblPC2(IFeatureCursor FeatCursor, string DomainField, string DomainCode)
		{
			try
			{
				IFeature feature = FeatCursor.NextFeature();
				int subTracker = this.mSubTracker;
				// The steps below match FillStdTblPC1 but use g_PC2Array and the "PC2" prefix, so
				// a change to one method likely belongs in the other too.
				string sectionIdSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC2Array[1]);
				bool sectionIdIsField = this.GetSetupIsField(mdl_GIS_EA_Globals.g_PC2Array[1]);
				string sectionTypeSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC2Array[2]);
				bool sectionTypeIsField = this.GetSetupIsField(mdl_GIS_EA_Globals.g_PC2Array[2]);
				string phaseSetup = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC2Array[3]);
				bool phaseIsField = this.GetSetupIsField(mdl_GIS_EA_Globals.g_PC2Array[3]);
				string sectionTypeField = this.ParseFieldName(sectionTypeSetup, 0);
				string[] overheadTypes = this.ParseTypes(sectionTypeSetup, 1);
				string[] undergroundTypes = this.ParseTypes(sectionTypeSetup, 2);
				if (overheadTypes[0] == "")
				{
					overheadTypes[0] = "0";
				}
				if (undergroundTypes[0] == "")
				{
					undergroundTypes[0] = "1";
				}
				while (feature != null)
				{
					string domainValue;
					if (DomainField != "" && DomainCode != "")
					{
						domainValue = feature.get_Value(feature.Fields.FindField(DomainField)).ToString();
					}
					else
					{
						domainValue = "";
					}
					if (DomainCode == domainValue)
					{
						ICurve curve = (ICurve)feature.Shape;
						string sectionId;
						if (sectionIdIsField)
						{
							sectionId = "PC2" + feature.get_Value(feature.Fields.FindField(sectionIdSetup)).ToString();
						}
						else
						{
							sectionId = "PC2" + sectionIdSetup;
						}
						this.FillMptAndCoordTbls(curve, (IGeometryCollection)curve, sectionId);
						DataRowView newRow = this.DataViewStd.AddNew();
						newRow["X11"] = this.CurrentSubstationID;
						newRow["A0"] = subTracker;
						newRow["A1"] = sectionId;
						string sectionType;
						if (sectionTypeIsField)
						{
							sectionType = feature.get_Value(feature.Fields.FindField(sectionTypeField)).ToString();
							if (Array.IndexOf<string>(overheadTypes, sectionType) != -1)
							{
								sectionType = "1";
							}
							else if (Array.IndexOf<string>(undergroundTypes, sectionType) != -1)
							{
								sectionType = "3";
							}
						}
						else if (sectionTypeSetup == "0")
						{
							sectionType = "1";
						}
						else if (sectionTypeSetup == "1")
						{
							sectionType = "3";
						}
						else
						{
							sectionType = "1";
						}
						if (sectionType == "" || sectionType == " " || Information.IsDBNull(sectionType))
						{
							newRow["A2"] = "1";
						}
						else
						{
							newRow["A2"] = sectionType;
						}
						string phase;
						if (phaseIsField)
						{
							phase = feature.get_Value(feature.Fields.FindField(phaseSetup)).ToString();
						}
						else
						{
							phase = phaseSetup;
						}
						if (phase == "" || phase == " " || Information.IsDBNull(phase))
						{
							newRow["A3"] = "7";
						}
						else
						{
							newRow["A3"] = phase;
						}
						string phaseCode = newRow["A3"].ToString();
						if (Operators.LikeString(phaseCode, "[A-C]*", CompareMethod.Binary))
						{
							phaseCode = mdl_GIS_EA_Globals.PhaseLetterToNumber(phaseCode);
							newRow["A3"] = phaseCode;
						}
						newRow["A4"] = "";
						newRow["Lat"] = this.GetLatLong(feature.ShapeCopy, "Lat", feature);
						newRow["Long"] = this.GetLatLong(feature.ShapeCopy, "Long", feature);
						newRow["A6"] = decimal.Round((decimal)curve.ToPoint.X, this.mXYTolerance, MidpointRounding.AwayFromZero);
						newRow["A7"] = decimal.Round((decimal)curve.ToPoint.Y, this.mXYTolerance, MidpointRounding.AwayFromZero);
						newRow["A8"] = "";
						newRow.EndEdit();
					}
					feature = FeatCursor.NextFeature();
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show("FillStdTblPC2 " + ex.Message);
			}
		}
	}
}
