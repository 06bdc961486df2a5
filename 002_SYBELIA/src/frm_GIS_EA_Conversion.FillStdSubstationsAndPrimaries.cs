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
			int num = 0;
			int num2 = 0;
			int num3 = this.TreeViewSubs.Nodes[0].Nodes.Count - 1;
			for (int i = num2; i <= num3; i++)
			{
				if (this.TreeViewSubs.Nodes[0].Nodes[i].Checked)
				{
					Array.Resize<string>(ref result, num + 1);
					result[num] = this.TreeViewSubs.Nodes[0].Nodes[i].Text;
					num++;
				}
			}
			// Resizing to zero turns a null result into an empty array, so callers get an array
			// even when nothing is checked; the message box is only a warning and the empty array
			// is still returned.
			Array.Resize<string>(ref result, num);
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
			int num = 0;
			int num2 = 0;
			int num3 = this.TreeViewSelectEquip.Nodes[0].Nodes.Count - 1;
			for (int i = num2; i <= num3; i++)
			{
				if (this.TreeViewSelectEquip.Nodes[0].Nodes[i].Checked)
				{
					Array.Resize<string>(ref result, num + 1);
					result[num] = this.TreeViewSelectEquip.Nodes[0].Nodes[i].Text;
					num++;
				}
			}
			// Same trimming as for substations: with nothing checked the result becomes an empty
			// array rather than null.
			Array.Resize<string>(ref result, num);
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
			string text = "";
			int num5 = result.Length - 1;
			for (int i = 0; i <= num5; i++)
			{
				string text2 = "";
				// Each known item is checked through the first Constant of its setup array. An
				// empty setup value means no layer data, and the item name is collected into the
				// message. Unknown node texts are skipped by the continue.
				switch (result[i])
				{
				case "Substations":
					text2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[0]);
					break;
				case "Primary Conductors (1)":
					text2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC1Array[0]);
					break;
				case "Primary Conductors (2)":
					text2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC2Array[0]);
					break;
				case "Secondary Conductors (1)":
					text2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_SC1Array[0]);
					break;
				case "Secondary Conductors (2)":
					text2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_SC2Array[0]);
					break;
				case "Consumer Leaders":
					text2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_LdrArray[0]);
					break;
				case "Reclosers":
					text2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_RclArray[0]);
					break;
				case "Fuses":
					text2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_FuseArray[0]);
					break;
				case "Sectionalizers":
					text2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_SecArray[0]);
					break;
				case "Other Overcurrent Devices":
					text2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_OCDArray[0]);
					break;
				case "Regulators":
					text2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_RegArray[0]);
					break;
				case "Capacitors":
					text2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_CapArray[0]);
					break;
				case "Transformers":
					text2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_XfmrArray[0]);
					break;
				case "Switches/Open Points":
					text2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_SwitchArray[0]);
					break;
				case "Consumers":
					text2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_ConArray[0]);
					break;
				default:
					continue;
				}
				if (text2 == "")
				{
					// Chr(13) puts each missing item on its own line in the message box text.
					text = text + result[i] + Strings.Chr(13);
				}
			}
			string[] result2;
			if (text != "")
			{
				string text4 = "The conductor/equipment listed below was checked but no layer data was found." + Strings.Chr(13) + "Uncheck the applicable conductor/equipment or modify the setup parameters and try again." + Strings.Chr(13) + Strings.Chr(13);
				Interaction.MsgBox(text4 + text, MsgBoxStyle.OkOnly, "Process Terminated");
				// Callers get the single element "Error" instead of the checked list when any
				// checked item has no setup value.
				string[] array = new string[1];
				int num4 = 0;
				array[num4] = "Error";
				result2 = array;
			}
			else
			{
				result2 = result;
			}
			return result2;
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
				string text = ",";
				// Without a comma the whole string is the owner, so index 0 returns it and any
				// other index returns an empty string.
				int num = Constant.IndexOf(text);
				if (num != -1)
				{
					// The split is on comma plus space. A value written with a bare comma gives
					// one element, so index 1 or 2 throws and falls to the catch, which returns
					// Constant.
					string[] array = Strings.Split(Constant, ", ", -1, CompareMethod.Text);
					switch (ReturnText)
					{
					case 0:
					{
						string text2 = array[0];
						result = text2;
						return result;
					}
					case 1:
					{
						string text2 = array[1];
						result = text2;
						return result;
					}
					case 2:
					{
						string text2 = array[2];
						result = text2;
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
			bool result2;
			try
			{
				// Find needs the view sorted on the searched column. Setting Sort again on each
				// call keeps the lookup correct if other code re-sorts DataView1.
				this.DataView1.Sort = "Constant";
				// When Constant is not found, Find returns -1. Indexing with it throws, the
				// message box shows, and false is returned.
				int num = this.DataView1.Find(Constant);
				// A DBNull flag is read as false, meaning the setup value is used as a literal
				// value, not as a field name.
				bool result3 = Information.IsDBNull(this.DataView1[num]["FieldOrConstant"]);
				if (!result3)
				{
					result = Convert.ToBoolean(this.DataView1[num]["FieldOrConstant"]);
				}
			}
			catch (Exception)
			{
				MessageBox.Show("Function GetSetupIsField " + Constant);
			}
			result2 = result;
			return result2;
		}

		/// <param name="Constant">The layers existing value's Constant from the EA setup.</param>
		/// <returns>The Value from the setup for a model value, can be NULL, which means FC or field was not found.</returns>
		private string GetSetupValue(string Constant)
		{
			string text = "";
			string result;
			try
			{
				this.DataView1.Sort = "Constant";
				// When Constant is not found, the row access throws and the method returns an
				// empty string. Callers treat an empty string as "no layer data".
				int num = this.DataView1.Find(Constant);
				text = this.DataView1[num]["Value"].ToString();
			}
			catch (Exception)
			{
				MessageBox.Show("Function GetSetupValue " + Constant);
			}
			result = text;
			return result;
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
			double result2;
			try
			{
				// A SpatialReferenceEnvironment is created through its ProgID for each call. Code
				// 4326 is the WGS 84 geographic system, so the projected X is longitude and Y is
				// latitude.
				object instance = Interaction.CreateObject("esriGeometry.SpatialReferenceEnvironment");
				ISpatialReferenceFactory spatialReferenceFactory = (ISpatialReferenceFactory)instance;
				IGeographicCoordinateSystem geographicCoordinateSystem = spatialReferenceFactory.CreateGeographicCoordinateSystem(4326);
				IPoint point = new PointClass();
				ISpatialReference left = geographicCoordinateSystem;
				// Lines and other non-point shapes are reduced to the end point of the feature's
				// shape, read as an ICurve. A shape that is not a curve fails the cast and returns
				// 0.
				if (_inGeo.GeometryType != esriGeometryType.esriGeometryPoint)
				{
					IFeature feature = _inFeature;
					ICurve curve = (ICurve)feature.Shape;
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
				geometry.Project(left);
				IPoint point2 = new PointClass();
				point2 = (geometry as IPoint);
				// Only "Lat" and "Long" are recognised and matched by exact case. Any other text,
				// null, or an exception returns 0.0.
				string latOrlong = _latOrlong;
				if (latOrlong != null)
				{
					if (!(latOrlong == "Lat"))
					{
						if (latOrlong == "Long")
						{
							result = point2.X;
						}
					}
					else
					{
						result = point2.Y;
					}
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show(ex.Message + " Method GetLatLong");
			}
			result2 = result;
			return result2;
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
						string constant;
						// The node name is "Sub" plus either the value of the feature field named
						// in the setup, or the setup's literal value.
						if (this.GetSetupIsField(mdl_GIS_EA_Globals.g_SubArray[1]))
						{
							constant = "Sub" + feature.get_Value(feature.Fields.FindField(this.GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[1]))).ToString();
						}
						else
						{
							constant = "Sub" + this.GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[1]);
						}
						// The cast assumes substation features are points; any other shape throws
						// and ends the whole loop through the catch.
						IPoint point = (IPoint)feature.Shape;
						this.FillCoordTblPoints(point, constant, "");
						DataRowView dataRowView = this.DataViewStd.AddNew();
						dataRowView["A0"] = this.mSubTracker;
						dataRowView["A1"] = constant;
						dataRowView["A2"] = "9";
						dataRowView["A3"] = "7";
						IGeometry shapeCopy = feature.ShapeCopy;
						dataRowView["Lat"] = this.GetLatLong(shapeCopy, "Lat", feature);
						IGeometry shapeCopy2 = feature.ShapeCopy;
						dataRowView["Long"] = this.GetLatLong(shapeCopy2, "Long", feature);
						// The projected-space X/Y are rounded to mXYTolerance decimal places with
						// midpoint away from zero. With 2 places, 1234.565 becomes 1234.57.
						dataRowView["A6"] = decimal.Round((decimal)point.X, this.mXYTolerance, MidpointRounding.AwayFromZero);
						dataRowView["A7"] = decimal.Round((decimal)point.Y, this.mXYTolerance, MidpointRounding.AwayFromZero);
						string text;
						if (this.GetSetupIsField(mdl_GIS_EA_Globals.g_SubArray[2]))
						{
							text = feature.get_Value(feature.Fields.FindField(this.GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[2]))).ToString();
						}
						else
						{
							text = this.GetSetupValue(mdl_GIS_EA_Globals.g_SubArray[2]);
						}
						// A blank ID writes "0" and leaves CurrentSubstationID as it was. Only a
						// real ID replaces it, so the conductors processed next are tagged with
						// the last non-blank substation.
						if (text == "" || text == " " || Information.IsDBNull(text))
						{
							dataRowView["X11"] = "0";
						}
						else
						{
							dataRowView["X11"] = text;
							this.CurrentSubstationID = dataRowView["X11"].ToString();
						}
						dataRowView.EndEdit();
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
				int num = 1;
				int constant = this.mSubTracker;
				// Setup values are read once before the loop. Elements 1 to 3 of g_PC1Array give
				// the name source, the phase-type source and the phase source.
				string setupValue = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC1Array[num]);
				bool setupIsField = this.GetSetupIsField(mdl_GIS_EA_Globals.g_PC1Array[num]);
				num++;
				string setupValue2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC1Array[num]);
				bool setupIsField2 = this.GetSetupIsField(mdl_GIS_EA_Globals.g_PC1Array[num]);
				num++;
				string setupValue3 = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC1Array[num]);
				bool setupIsField3 = this.GetSetupIsField(mdl_GIS_EA_Globals.g_PC1Array[num]);
				num++;
				string text = this.ParseFieldName(setupValue2, 0);
				string[] array = this.ParseTypes(setupValue2, 1);
				string[] array2 = this.ParseTypes(setupValue2, 2);
				// An empty first entry in the parsed type lists falls back to "0" for the first
				// list and "1" for the second, the same literals checked for a constant setup
				// value below.
				if (array[0] == "")
				{
					array[0] = "0";
				}
				if (array2[0] == "")
				{
					array2[0] = "1";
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
						string text2;
						if (setupIsField)
						{
							text2 = "PC1" + feature.get_Value(feature.Fields.FindField(setupValue)).ToString();
						}
						else
						{
							text2 = "PC1" + setupValue;
						}
						// The cast to IGeometryCollection assumes a polyline-type shape. Other
						// shapes throw and stop the rest of the cursor.
						this.FillMptAndCoordTbls(curve, (IGeometryCollection)curve, text2);
						DataRowView dataRowView = this.DataViewStd.AddNew();
						// Each conductor takes the ID of the most recently filled substation, so
						// substations must be filled before conductors.
						dataRowView["X11"] = this.CurrentSubstationID;
						dataRowView["A0"] = constant;
						dataRowView["A1"] = text2;
						string text3;
						if (setupIsField2)
						{
							text3 = feature.get_Value(feature.Fields.FindField(text)).ToString();
							// Field values in the first type list map to "1" and those in the
							// second to "3". A value in neither list is written through unchanged.
							if (Array.IndexOf<string>(array, text3) != -1)
							{
								text3 = "1";
							}
							else if (Array.IndexOf<string>(array2, text3) != -1)
							{
								text3 = "3";
							}
						}
						else if (setupValue2 == "0")
						{
							text3 = "1";
						}
						else if (setupValue2 == "1")
						{
							text3 = "3";
						}
						else
						{
							text3 = "1";
						}
						if (text3 == "" || text3 == " " || Information.IsDBNull(text3))
						{
							dataRowView["A2"] = "1";
						}
						else
						{
							dataRowView["A2"] = text3;
						}
						string text4;
						if (setupIsField3)
						{
							text4 = feature.get_Value(feature.Fields.FindField(setupValue3)).ToString();
						}
						else
						{
							text4 = setupValue3;
						}
						// An empty or single-space phase falls back to "7", the same default used
						// for substations.
						if (text4 == "" || text4 == " " || Information.IsDBNull(text4))
						{
							dataRowView["A3"] = "7";
						}
						else
						{
							dataRowView["A3"] = text4;
						}
						string text5 = dataRowView["A3"].ToString();
						// A phase starting with A, B or C (case-sensitive) is converted by
						// PhaseLetterToNumber. Values already numeric are kept as they are.
						if (Operators.LikeString(text5, "[A-C]*", CompareMethod.Binary))
						{
							text5 = mdl_GIS_EA_Globals.PhaseLetterToNumber(text5);
							dataRowView["A3"] = text5;
						}
						dataRowView["A4"] = "";
						IGeometry shapeCopy = feature.ShapeCopy;
						dataRowView["Lat"] = this.GetLatLong(shapeCopy, "Lat", feature);
						IGeometry shapeCopy2 = feature.ShapeCopy;
						dataRowView["Long"] = this.GetLatLong(shapeCopy2, "Long", feature);
						// Coordinates are taken from the line's end point, matching the point
						// GetLatLong projects for non-point shapes.
						dataRowView["A6"] = decimal.Round((decimal)curve.ToPoint.X, this.mXYTolerance, MidpointRounding.AwayFromZero);
						dataRowView["A7"] = decimal.Round((decimal)curve.ToPoint.Y, this.mXYTolerance, MidpointRounding.AwayFromZero);
						dataRowView["A8"] = "";
						dataRowView.EndEdit();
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
				int num = 1;
				int constant = this.mSubTracker;
				// The steps below match FillStdTblPC1 but use g_PC2Array and the "PC2" prefix, so
				// a change to one method likely belongs in the other too.
				string setupValue = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC2Array[num]);
				bool setupIsField = this.GetSetupIsField(mdl_GIS_EA_Globals.g_PC2Array[num]);
				num++;
				string setupValue2 = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC2Array[num]);
				bool setupIsField2 = this.GetSetupIsField(mdl_GIS_EA_Globals.g_PC2Array[num]);
				num++;
				string setupValue3 = this.GetSetupValue(mdl_GIS_EA_Globals.g_PC2Array[num]);
				bool setupIsField3 = this.GetSetupIsField(mdl_GIS_EA_Globals.g_PC2Array[num]);
				num++;
				string text = this.ParseFieldName(setupValue2, 0);
				string[] array = this.ParseTypes(setupValue2, 1);
				string[] array2 = this.ParseTypes(setupValue2, 2);
				if (array[0] == "")
				{
					array[0] = "0";
				}
				if (array2[0] == "")
				{
					array2[0] = "1";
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
						string text2;
						if (setupIsField)
						{
							text2 = "PC2" + feature.get_Value(feature.Fields.FindField(setupValue)).ToString();
						}
						else
						{
							text2 = "PC2" + setupValue;
						}
						this.FillMptAndCoordTbls(curve, (IGeometryCollection)curve, text2);
						DataRowView dataRowView = this.DataViewStd.AddNew();
						dataRowView["X11"] = this.CurrentSubstationID;
						dataRowView["A0"] = constant;
						dataRowView["A1"] = text2;
						string text3;
						if (setupIsField2)
						{
							text3 = feature.get_Value(feature.Fields.FindField(text)).ToString();
							if (Array.IndexOf<string>(array, text3) != -1)
							{
								text3 = "1";
							}
							else if (Array.IndexOf<string>(array2, text3) != -1)
							{
								text3 = "3";
							}
						}
						else if (setupValue2 == "0")
						{
							text3 = "1";
						}
						else if (setupValue2 == "1")
						{
							text3 = "3";
						}
						else
						{
							text3 = "1";
						}
						if (text3 == "" || text3 == " " || Information.IsDBNull(text3))
						{
							dataRowView["A2"] = "1";
						}
						else
						{
							dataRowView["A2"] = text3;
						}
						string text4;
						if (setupIsField3)
						{
							text4 = feature.get_Value(feature.Fields.FindField(setupValue3)).ToString();
						}
						else
						{
							text4 = setupValue3;
						}
						if (text4 == "" || text4 == " " || Information.IsDBNull(text4))
						{
							dataRowView["A3"] = "7";
						}
						else
						{
							dataRowView["A3"] = text4;
						}
						string text5 = dataRowView["A3"].ToString();
						if (Operators.LikeString(text5, "[A-C]*", CompareMethod.Binary))
						{
							text5 = mdl_GIS_EA_Globals.PhaseLetterToNumber(text5);
							dataRowView["A3"] = text5;
						}
						dataRowView["A4"] = "";
						IGeometry shapeCopy = feature.ShapeCopy;
						dataRowView["Lat"] = this.GetLatLong(shapeCopy, "Lat", feature);
						IGeometry shapeCopy2 = feature.ShapeCopy;
						dataRowView["Long"] = this.GetLatLong(shapeCopy2, "Long", feature);
						dataRowView["A6"] = decimal.Round((decimal)curve.ToPoint.X, this.mXYTolerance, MidpointRounding.AwayFromZero);
						dataRowView["A7"] = decimal.Round((decimal)curve.ToPoint.Y, this.mXYTolerance, MidpointRounding.AwayFromZero);
						dataRowView["A8"] = "";
						dataRowView.EndEdit();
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
