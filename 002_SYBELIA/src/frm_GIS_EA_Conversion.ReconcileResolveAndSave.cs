/*
 * Runs the equipment reconciliation step. The user drags map equipment names between the
 * unresolved tree and the model equipment tree, and node colours record the state: red for a map
 * name just placed, blue for a model node that holds map names, black for one that holds none.
 * Saving turns the blue nodes into tbl_ResolvedEquip rows. Those rows are used to rewrite names
 * and empty fields in the STD table, the view filters are restored, and the table is written to a
 * .rec XML file. Most methods change shared DataView RowFilters, so later steps reset them before
 * they read.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace SYBELIA
{
	public partial class frm_GIS_EA_Conversion : System.Windows.Forms.Form
	{
		/// <summary>
		/// Moves the dragged node under a model-equipment node. A target qualifies only when its
		/// parent's text matches g_EquipArray (from index 1) or g_EquipDeviceGroup. A drop on a
		/// type node, on the "Overcurrent Device" node or on a group node matches nothing, and the
		/// effect becomes None.
		/// </summary>
		private void TreeViewModelEquip_DragDrop(object sender, System.Windows.Forms.DragEventArgs e)
		{
			var draggedNode = (System.Windows.Forms.TreeNode) e.Data.GetData(typeof(System.Windows.Forms.TreeNode));
			System.Drawing.Point pt = TreeViewModelEquip.PointToClient(new System.Drawing.Point(e.X, e.Y));
			var destinationNode = TreeViewModelEquip.GetNodeAt(pt);
			System.Windows.Forms.TreeNode insertedNode = null;
			int j = 0;
			// GetNodeAt returns null over empty space, and the root has no parent, so drops on the
			// root also stop here.
			if( destinationNode == null || destinationNode.Parent == null ) return; // dropped on the root or beside the nodes

			if( e.Effect == System.Windows.Forms.DragDropEffects.Move )
			{
			
				// The "Overcurrent Device" checks only leave this loop early with j still 0. A
				// model node under an overcurrent group is then matched by the device-group loop
				// below.
				for( int i = 1; i <= mdl_GIS_EA_Globals.g_EquipArray.Length - 1; i++ )
				{
					if( destinationNode.Text == "Overcurrent Device" )
					{
						break;
					}
			
					else if( destinationNode.Parent.Text == "Overcurrent Device" )
					{
						break;
					}
			
					else if( destinationNode.Parent.Text == mdl_GIS_EA_Globals.g_EquipArray[i] )
					{
			
						// Nodes.Count still includes the dragged node, so a count above 1 means
						// other map names remain and the old parent stays blue. Example: a model
						// node with children A and B that loses A stays blue, while one that loses
						// its only child turns black.
						if( draggedNode.TreeView == TreeViewModelEquip && draggedNode.Parent.Nodes.Count > 1 )
						{
							draggedNode.Parent.ForeColor = System.Drawing.Color.Blue;
						}
			
						else
						{
							draggedNode.Parent.ForeColor = System.Drawing.Color.Black;
						}
			
						// A new node with the same text is added, so any children or colour of the
						// dragged node are not carried over.
						draggedNode.Remove();
						insertedNode = destinationNode.Nodes.Add(draggedNode.Text);
						j = 1;
						break;
					}
				}
			
				if( j == 0 )
				{
					for( int i = 0; i <= mdl_GIS_EA_Globals.g_EquipDeviceGroup.Length - 1; i++ )
					{
					
						if( destinationNode.Parent.Text == mdl_GIS_EA_Globals.g_EquipDeviceGroup[i] )
						{
					
							if( draggedNode.TreeView == TreeViewModelEquip && draggedNode.Parent.Nodes.Count > 1 )
							{
								draggedNode.Parent.ForeColor = System.Drawing.Color.Blue;
							}
					
							else
							{
								draggedNode.Parent.ForeColor = System.Drawing.Color.Black;
							}
					
							draggedNode.Remove();
							insertedNode = destinationNode.Nodes.Add(draggedNode.Text);
							j = 1;
							break;
						}
					}
				}
			
				if( j == 0 )
				{
					e.Effect = System.Windows.Forms.DragDropEffects.None;
				}
			
				else
				{
					// The blue target is what FillResolvedEquipTbl later collects.
					insertedNode.ForeColor = System.Drawing.Color.Red;
					destinationNode.ForeColor = System.Drawing.Color.Blue;
					destinationNode.Expand();
					destinationNode.EnsureVisible();
				}
			}
		}

		/// <summary>
		/// Allows a Move only for nodes listed in the unresolved view or nodes whose text starts
		/// with "Empty Fields". Any other node drags with effect None, which both drop handlers
		/// ignore.
		/// </summary>
		private void TreeViewModelEquip_ItemDrag(object sender, System.Windows.Forms.ItemDragEventArgs e)
		{
			// The filter is reset so that every unresolved row is searched. TreeNode.ToString
			// yields "TreeNode: " followed by the text, hence the prefix.
			DataViewUnresolvedEquip.RowFilter = "UnresolvedEquipType > '0'";
			int p = 0;
			foreach (System.Data.DataRowView drv in DataViewUnresolvedEquip)
			{
				if( e.Item.ToString() == "TreeNode: " + drv["UnresolvedEquipName"].ToString() )
				{
					p = 1;
					break;
				}
			}
			
			
			// Binary StrLike is a case-sensitive pattern match in which * matches any trailing
			// text.
			if( Microsoft.VisualBasic.CompilerServices.StringType.StrLike(e.Item.ToString(), "TreeNode: Empty Fields*", Microsoft.VisualBasic.CompareMethod.Binary) )
			{
				p = 1;
			}
			
			if( p == 1 )
			{
				DoDragDrop(e.Item, System.Windows.Forms.DragDropEffects.Move);
			}
			
			else
			{
				DoDragDrop(e.Item, System.Windows.Forms.DragDropEffects.None);
			}
		}

		private void TreeViewUnresolvedEquip_DragEnter(object sender, System.Windows.Forms.DragEventArgs e)
		{
			e.Effect = e.AllowedEffect;
		}

		/// <summary>
		/// Returns a node to the unresolved tree. Here the target must be the category node itself:
		/// its own text has to equal an entry of g_EquipArray or g_EquipDeviceGroup. The old parent
		/// is recoloured as in the model tree. A parent that loses its last child turns black, and
		/// FillResolvedEquipTbl then skips it.
		/// </summary>
		private void TreeViewUnresolvedEquip_DragDrop(object sender, System.Windows.Forms.DragEventArgs e)
		{
			var draggedNode = (System.Windows.Forms.TreeNode) e.Data.GetData(typeof(System.Windows.Forms.TreeNode));
			System.Drawing.Point pt = TreeViewUnresolvedEquip.PointToClient(new System.Drawing.Point(e.X, e.Y));
			var destinationNode = TreeViewUnresolvedEquip.GetNodeAt(pt);
			System.Windows.Forms.TreeNode insertedNode;
			int j = 0;
			if( destinationNode == null ) return; // dropped beside the nodes

			if( e.Effect == System.Windows.Forms.DragDropEffects.Move )
			{
			
				for( int i = 1; i <= mdl_GIS_EA_Globals.g_EquipArray.Length - 1; i++ )
				{
			
					if( destinationNode.Text == "Overcurrent Device" )
					{
						break;
					}
			
					else if( destinationNode.Text == mdl_GIS_EA_Globals.g_EquipArray[i] )
					{
			
						if( draggedNode.TreeView == TreeViewModelEquip && draggedNode.Parent.Nodes.Count > 1 )
						{
							draggedNode.Parent.ForeColor = System.Drawing.Color.Blue;
						}
			
						else
						{
							draggedNode.Parent.ForeColor = System.Drawing.Color.Black;
						}
			
						draggedNode.Remove();
						insertedNode = destinationNode.Nodes.Add(draggedNode.Text);
						j = 1;
						break;
					}
				}
			
				if( j == 0 )
				{
			
					for( int i = 0; i <= mdl_GIS_EA_Globals.g_EquipDeviceGroup.Length - 1; i++ )
					{
					
						if( destinationNode.Text == mdl_GIS_EA_Globals.g_EquipDeviceGroup[i] )
						{
					
							if( draggedNode.TreeView == TreeViewModelEquip && draggedNode.Parent.Nodes.Count > 1 )
							{
								draggedNode.Parent.ForeColor = System.Drawing.Color.Blue;
							}
					
							else
							{
								draggedNode.Parent.ForeColor = System.Drawing.Color.Black;
							}
					
							draggedNode.Remove();
							insertedNode = destinationNode.Nodes.Add(draggedNode.Text);
							j = 1;
							break;
						}
					}
				}
			
				if( j == 0 )
				{
					e.Effect = System.Windows.Forms.DragDropEffects.None;
				}
			
				else
				{
					destinationNode.Expand();
					destinationNode.EnsureVisible();
				}
			}
		}

		/// <summary>
		/// Rebuilds tbl_ResolvedEquip with one row per map name under a blue model node.
		/// ResEquipType is the index of the type node's text in g_EquipArray, or 10 for every
		/// overcurrent row. Example: blue node M1 under a type node equal to g_EquipArray[3], with
		/// children A and B, gives (3, type, M1, A) and (3, type, M1, B).
		/// </summary>
		private void FillResolvedEquipTbl()
		{
			try
			{
			
				DataSetReconcileEquip1.tbl_ResolvedEquip.Clear();
			
				System.Data.DataRowView NewRow;
				int MainCount = TreeViewModelEquip.Nodes[0].Nodes.Count;
			
				for( int i = 0; i <= MainCount - 1; i++ )
				{
					int DevGrpCount = TreeViewModelEquip.Nodes[0].Nodes[i].Nodes.Count;
			
					for( int j = 0; j <= DevGrpCount - 1; j++ )
					{
			
						// Overcurrent children are group nodes one level deeper, so they are
						// handled by the block after this loop.
						if( TreeViewModelEquip.Nodes[0].Nodes[i].Text == "Overcurrent Device" )
						{
							continue;
						}
			
						else if( TreeViewModelEquip.Nodes[0].Nodes[i].Nodes[j].ForeColor == System.Drawing.Color.Blue )
						{
							System.Windows.Forms.TreeNode TempNode = TreeViewModelEquip.Nodes[0].Nodes[i].Nodes[j];
							int t = TempNode.Nodes.Count;
							int z;
			
							for( z = 0; z <= t - 1; z++ )
							{
								NewRow = DataViewResolvedEquip.AddNew();
								int j2;
								// There is no break, so the last matching index wins. With no
								// match, ResEquipType is not set.
								for( j2 = 1; j2 <= mdl_GIS_EA_Globals.g_EquipArray.Length - 1; j2++ )
								{
									if( TempNode.Parent.Text == mdl_GIS_EA_Globals.g_EquipArray[j2] )
									{
										NewRow["ResEquipType"] = j2;
									}
								}
			
								NewRow["ResEquipDescription"] = TempNode.Parent.Text;
								NewRow["ResModelEquipName"] = TempNode.Text;
								NewRow["ResMapEquipName"] = TempNode.Nodes[z].Text;
								NewRow.EndEdit();
							}
						}
					}
			
					if( TreeViewModelEquip.Nodes[0].Nodes[i].Text == "Overcurrent Device" )
					{
						int OCgrpCount = TreeViewModelEquip.Nodes[0].Nodes[i].Nodes.Count;
			
						for( int j9 = 0; j9 <= OCgrpCount - 1; j9++ )
						{
							int OCDevCount = TreeViewModelEquip.Nodes[0].Nodes[i].Nodes[j9].Nodes.Count;
			
							for( int j10 = 0; j10 <= OCDevCount - 1; j10++ )
							{
								System.Windows.Forms.TreeNode TempNode9 = TreeViewModelEquip.Nodes[0].Nodes[i].Nodes[j9].Nodes[j10];
			
								if( TempNode9.ForeColor == System.Drawing.Color.Blue )
								{
			
									int z9 = TempNode9.Nodes.Count;
									int j11;
									for( j11 = 0; j11 <= z9 - 1; j11++ )
									{
										NewRow = DataViewResolvedEquip.AddNew();
										NewRow["ResEquipType"] = 10;
										NewRow["ResEquipDescription"] = TreeViewModelEquip.Nodes[0].Nodes[i].Text;
										NewRow["ResModelEquipName"] = TempNode9.Text;
										NewRow["ResMapEquipName"] = TempNode9.Nodes[j11].Text;
										NewRow.EndEdit();
									}
								}
							}
						}
					}
				}
			
				DataSetReconcileEquip1.AcceptChanges();
			}
			
			catch(System.Exception)
			{
				System.Windows.Forms.MessageBox.Show("Error: FillResolvedEquipTbl");
			}
		}

		/// <summary>
		/// For each ResEquipType k from 1 to 11, each case names the value that A2 must equal and
		/// the STD columns to search. Types 4 and 11 have no case and are skipped. The map name is
		/// passed as the searched value and the model name as the replacement, so matching STD
		/// cells end up holding the model name.
		/// </summary>
		private void ModifySTDEquipNames()
		{
			try
			{
				string NewName = null;
				string OldName = null;
				string[] ColumnArray = new string[4];
				string[] ColumnArray2 = new string[3];
				string[] ColumnArray3 = new string[2];
			
				string[] ColumnArray5 = new string[4];
				string[] ColumnArray6 = new string[3];
			
				string[] ColumnArray7 = new string[1];
			
				string[] ColumnArray8 = new string[1];
			
				string[] ColumnArray9 = new string[1];
			
				string[] ColumnArray11 = new string[3];
			
				for( int k = 1; k <= 11; k++ )
				{
					DataViewResolvedEquip.RowFilter = "ResEquipType = '" + Conversions.ToString(k) + "'";
			
					foreach (System.Data.DataRowView drv in DataViewResolvedEquip)
					{
			
						switch( k )
						{
							case 1:
					
								NewName = drv["ResMapEquipName"].ToString();
								OldName = drv["ResModelEquipName"].ToString();
								ColumnArray[0] = "X9";
								ColumnArray[1] = "X10";
								ColumnArray[2] = "X11";
								ColumnArray[3] = "X12";
								ModifySTDEquipByRow("1", ColumnArray, NewName, OldName);
								break;
			
							case 2:
					
								NewName = drv["ResMapEquipName"].ToString();
								OldName = drv["ResModelEquipName"].ToString();
								ColumnArray2[0] = "X9";
								ColumnArray2[1] = "X10";
								ColumnArray2[2] = "X11";
								ModifySTDEquipByRow("3", ColumnArray2, NewName, OldName);
								break;
			
							case 3:
					
								NewName = drv["ResMapEquipName"].ToString();
								OldName = drv["ResModelEquipName"].ToString();
								ColumnArray3[0] = "X9";
								ColumnArray3[1] = "X10";
								ModifySTDEquipByRow("9", ColumnArray3, NewName, OldName);
								break;
			
							case 5:
					
								NewName = drv["ResMapEquipName"].ToString();
								OldName = drv["ResModelEquipName"].ToString();
								ColumnArray5[0] = "X10";
								ColumnArray5[1] = "X25";
								ColumnArray5[2] = "X26";
								ColumnArray5[3] = "X27";
								ModifySTDEquipByRow("5", ColumnArray5, NewName, OldName);
								break;
			
							case 6:
					
								NewName = drv["ResMapEquipName"].ToString();
								OldName = drv["ResModelEquipName"].ToString();
								ColumnArray6[0] = "X12";
								ColumnArray6[1] = "X13";
								ColumnArray6[2] = "X14";
								ModifySTDEquipByRow("4", ColumnArray6, NewName, OldName);
								break;
			
							case 7:
					
								NewName = drv["ResMapEquipName"].ToString();
								OldName = drv["ResModelEquipName"].ToString();
								// Types 7, 8 and 9 use one column in A2 sections 1 and 3. Types 7
								// and 9 also use a different column in section 13, so the
								// one-element array is rewritten between calls.
								ColumnArray7[0] = "X15";
								ModifySTDEquipByRow("1", ColumnArray7, NewName, OldName);
								ModifySTDEquipByRow("3", ColumnArray7, NewName, OldName);
								ColumnArray7[0] = "X9";
								ModifySTDEquipByRow("13", ColumnArray7, NewName, OldName);
								break;
			
							case 8:
					
								NewName = drv["ResMapEquipName"].ToString();
								OldName = drv["ResModelEquipName"].ToString();
								ColumnArray8[0] = "X14";
								ModifySTDEquipByRow("1", ColumnArray8, NewName, OldName);
								ModifySTDEquipByRow("3", ColumnArray8, NewName, OldName);
								break;
			
							case 9:
					
								NewName = drv["ResMapEquipName"].ToString();
								OldName = drv["ResModelEquipName"].ToString();
								ColumnArray9[0] = "X16";
								ModifySTDEquipByRow("1", ColumnArray9, NewName, OldName);
								ModifySTDEquipByRow("3", ColumnArray9, NewName, OldName);
								ColumnArray9[0] = "X10";
								ModifySTDEquipByRow("13", ColumnArray9, NewName, OldName);
								break;
			
							case 10:
					
								NewName = drv["ResMapEquipName"].ToString();
								OldName = drv["ResModelEquipName"].ToString();
								ColumnArray11[0] = "X9";
								ColumnArray11[1] = "X10";
								ColumnArray11[2] = "X11";
								ModifySTDEquipByRow("10", ColumnArray11, NewName, OldName);
								break;
						}
					}
				}
			}
			
			catch(System.Exception)
			{
				System.Windows.Forms.MessageBox.Show("Error: ModifySTDEquipNames");
			}
		}

		/// <summary>
		/// Writes NewValue into each listed column of STD rows whose A2 equals SectionType and
		/// whose cell equals OldValue. When the values differ, an edited row leaves the filter, so
		/// editing row 0 and refiltering walks through every match. tempCount, taken before any
		/// edits, bounds the passes; three matches take three passes.
		/// </summary>
		private void ModifySTDEquipByRow(string SectionType, string[] ColumnArray, string OldValue, string NewValue)
		{
			try
			{
				// Quotes are doubled for the RowFilter literal; ab'c becomes ab''c.
				string FilterValue = OldValue == null ? null : OldValue.Replace("'", "''");
			
				for( int f = 0; f <= ColumnArray.Length - 1; f++ )
				{
					DataViewStd.RowFilter = "A2 = '" + SectionType + "'" + " AND " + ColumnArray[f] + " = '" + FilterValue + "'";
					int tempCount = DataViewStd.Count;
			
					for( int k = 0; k <= tempCount - 1; k++ )
					{
			
						if( DataViewStd.Count > 0 )
						{
							System.Data.DataRowView DRV = DataViewStd[0];
							DRV.BeginEdit();
							DRV[ColumnArray[f]] = NewValue;
							DRV.EndEdit();
			
							DataViewStd.RowFilter = "A2 = '" + SectionType + "'" + " AND " + ColumnArray[f] + " = '" + FilterValue + "'";
						}
					}
				}
			}
			
			catch(System.Exception)
			{
				System.Windows.Forms.MessageBox.Show("Error: ModifySTDEquipByRow");
			}
		}

		/// <summary>
		/// For each empty-field record, finds the STD row whose A1 equals SectionName. It then
		/// takes the first resolved row whose map name begins "Empty Fields (" followed by the type
		/// name, or the group name when EquipType is 10. That row's model name goes into the
		/// recorded column. If Find returns -1, indexing throws and the catch ends the whole pass.
		/// </summary>
		private void ModifySTDEmptyFields()
		{
			try
			{
			
				DataViewResolvedEquip.RowFilter = "ResMapEquipName Like 'Empty Fields*'";
				DataViewEmptyEquipFields.RowFilter = "SectionType > '0'";
			
				foreach (System.Data.DataRowView drv1 in DataViewEmptyEquipFields)
				{
					DataViewStd.RowFilter = "A0 > '0'";
					// DataView.Find searches the sort key, so the view is sorted on A1.
					DataViewStd.Sort = "A1";
					int DrvIndex = DataViewStd.Find(drv1["SectionName"]);
			
					if( System.Convert.ToInt32(drv1["EquipType"]) == 10 )
					{
						// For overcurrent records DeviceGroup indexes g_EquipDeviceGroup;
						// otherwise EquipType indexes g_EquipArray.
						int p = System.Convert.ToInt32(drv1["DeviceGroup"]);
			
						foreach (System.Data.DataRowView drv2 in DataViewResolvedEquip)
						{
						
							if( Microsoft.VisualBasic.CompilerServices.StringType.StrLike(drv2["ResMapEquipName"].ToString(), "Empty Fields (" + mdl_GIS_EA_Globals.g_EquipDeviceGroup[p] + "*", Microsoft.VisualBasic.CompareMethod.Binary) )
							{
								System.Data.DataRowView NewEquip = DataViewStd[DrvIndex];
								NewEquip.BeginEdit();
								NewEquip[drv1["ColumnName"].ToString()] = drv2["ResModelEquipName"].ToString();
								NewEquip.EndEdit();
								break;
							}
						}
					}
			
					else
					{
						int p = System.Convert.ToInt32(drv1["EquipType"]);
			
						foreach (System.Data.DataRowView drv2 in DataViewResolvedEquip)
						{
						
							if( Microsoft.VisualBasic.CompilerServices.StringType.StrLike(drv2["ResMapEquipName"].ToString(), "Empty Fields (" + mdl_GIS_EA_Globals.g_EquipArray[p] + "*", Microsoft.VisualBasic.CompareMethod.Binary) )
							{
								System.Data.DataRowView NewEquip = DataViewStd[DrvIndex];
								NewEquip.BeginEdit();
								NewEquip[drv1["ColumnName"].ToString()] = drv2["ResModelEquipName"].ToString();
								NewEquip.EndEdit();
								break;
							}
						}
					}
				}
			}
			
			catch(System.Exception)
			{
				System.Windows.Forms.MessageBox.Show("Error: ModifySTDEmptyFields");
			}
		}

		/// <summary>
		/// An empty path, or a file no longer on disk, leads to Save As; an existing file is
		/// overwritten only after confirmation. The finally block restores the cursor on every
		/// exit.
		/// </summary>
		private void BtnRecEquipSave_Click(object sender, System.EventArgs e)
		{
			try
			{
			
				this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
				CurrentRecEquipPath();
			
				if( mCurrentRecEquipPath == "" )
				{
					RecEquipSaveAs();
				}
			
				else
				{
					if( System.IO.File.Exists(mCurrentRecEquipPath) == true )
					{
						SaveRecEquipFile();
					}
			
					else
					{
						RecEquipSaveAs();
					}
				}
			
				this.Cursor = System.Windows.Forms.Cursors.Arrow;
			}
			
			catch(System.Exception)
			{
				System.Windows.Forms.MessageBox.Show("Error: BtnRecEquipSave_Click");
			}
			
			finally
			{
				this.Cursor = System.Windows.Forms.Cursors.Arrow;
			}
		}

		private void BtnRecEquipSaveAs_Click(object sender, System.EventArgs e)
		{
			RecEquipSaveAs();
		}

		private void RecEquipSaveAs()
		{
			try
			{
			
				// An empty result means the dialog was cancelled, and nothing is written.
				string FilePath = NewFileRecEquip("{*.rec}|*.rec", "Save As Reconciled Equipment .REC File");
			
				if( FilePath == "" )
				{
					return;
				}
			
				WriteRecEquipFile(FilePath);
				DisplayRecEquipFilePath(FilePath);
				CurrentRecEquipPath();
			}
			
			catch(System.Exception)
			{
				System.Windows.Forms.MessageBox.Show("Error: RecEquipSaveAs");
			}
		}

		private void SaveRecEquipFile()
		{
			try
			{
			
				Microsoft.VisualBasic.MsgBoxResult Response = Microsoft.VisualBasic.Interaction.MsgBox("Are you sure you want to overwrite the existing reconciled equipment file: " + '\r' + mCurrentRecEquipPath, Microsoft.VisualBasic.MsgBoxStyle.YesNo, "Save Reconciled Equipment File");
			
				if( Response == Microsoft.VisualBasic.MsgBoxResult.Yes )
				{
					CurrentRecEquipPath();
					WriteRecEquipFile(mCurrentRecEquipPath);
				}
			}
			
			catch(System.Exception)
			{
				System.Windows.Forms.MessageBox.Show("Error: SaveRecEquipFile");
			}
		}

		/// <summary>
		/// On OK, stores the folder (the text before the last slash) and the full path in settings,
		/// so the next dialog opens there. Any other result returns an empty string, which callers
		/// treat as a cancel.
		/// </summary>
		private string NewFileRecEquip(string Filter, string Title)
		{
			SaveFileDialog1.Reset();
			SaveFileDialog1.Filter = Filter;
			SaveFileDialog1.Title = Title;
			SaveFileDialog1.InitialDirectory = My.Settings.Default.RECEQUIPPATH;
			System.Windows.Forms.DialogResult DialogResult = SaveFileDialog1.ShowDialog();
			if( DialogResult == System.Windows.Forms.DialogResult.OK )
			{
				string TempFilePath = SaveFileDialog1.FileName;
				int TempFileNameIndex = TempFilePath.LastIndexOfAny(new[] { '\\', '/' });
				string TempFileDir = Strings.Left(TempFilePath, TempFileNameIndex);
				My.Settings.Default.RECEQUIPPATH = TempFileDir;
				My.Settings.Default.RECEQUIPFILEPATH = SaveFileDialog1.FileName;
				My.Settings.Default.Save();
				return SaveFileDialog1.FileName;
			}
			
			else
			{
				return "";
			}
		}

		/// <summary>
		/// The order matters. FillResolvedEquipTbl rebuilds the table that both Modify methods
		/// read, and those methods leave the views narrowed, so RoconcileRowfilters restores them
		/// before the resolved table is written.
		/// </summary>
		private void WriteRecEquipFile(string FilePath)
		{
			try
			{
				FillResolvedEquipTbl();
				ModifySTDEquipNames();
				ModifySTDEmptyFields();
				RoconcileRowfilters();
			
				DataSetSTDfile1.AcceptChanges();
				DataSetReconcileEquip1.tbl_ResolvedEquip.WriteXml(FilePath);
			}
			
			catch(System.Exception)
			{
				System.Windows.Forms.MessageBox.Show("Error: WriteRecEquipFile");
			}

			finally
            {
				this.Cursor = System.Windows.Forms.Cursors.Arrow;
			}
		}

		private void DisplayRecEquipFilePath(string FilePath)
		{
			TxtRecEquipFile.Text = FilePath;
		}

		/// <summary>
		/// Rebuilds the unresolved table and both trees; the file on disk is left untouched.
		/// </summary>
		private void BtnRecEquipClear_Click(object sender, System.EventArgs e)
		{
			try
			{
				TxtRecEquipFile.Text = "";
				CurrentRecEquipPath();
				FillUnresolvedEquipTbl();
				FillUnresolvedEquipTree();
				FillModelEquipTree();
			}
			
			catch(System.Exception)
			{
				System.Windows.Forms.MessageBox.Show("Error: BtnRecEquipClear_Click");
			}
		}

		/// <summary>
		/// Does nothing for an empty path or a missing file. After confirmation, the resolved table
		/// is emptied and the trees rebuilt before the file is deleted.
		/// </summary>
		private void BtnRecEquipDelete_Click(object sender, System.EventArgs e)
		{
			try
			{
			
				CurrentRecEquipPath();
				Microsoft.VisualBasic.MsgBoxResult Response;
			
				if( mCurrentRecEquipPath == "" )
				{
					return;
				}
			
				if( System.IO.File.Exists(mCurrentRecEquipPath) == true )
				{
					 Response = Microsoft.VisualBasic.Interaction.MsgBox("Are you sure you want to DELETE the reconciled equipment file: " + '\r' + mCurrentRecEquipPath, Microsoft.VisualBasic.MsgBoxStyle.YesNo, "Delete Reconciled Equipment File");
			
					if( Response == Microsoft.VisualBasic.MsgBoxResult.Yes )
					{
						DataSetReconcileEquip1.tbl_ResolvedEquip.Clear();
						FillUnresolvedEquipTbl();
						FillUnresolvedEquipTree();
						FillModelEquipTree();
						System.IO.File.Delete(mCurrentRecEquipPath);
						TxtRecEquipFile.Text = "";
						CurrentRecEquipPath();
					}
				}
			}
			
			catch(System.Exception)
			{
				System.Windows.Forms.MessageBox.Show("Error: BtnRecEquipDelete_Click");
			}
		}

		/// <summary>
		/// Filters such as "&gt; '0'" compare as strings, keeping rows whose key sorts after "0" as
		/// text.
		/// </summary>
		private void RoconcileRowfilters()
		{
		
			DataViewEmptyEquipFields.RowFilter = "SectionType > '0'";
			DataViewMapEquip.RowFilter = "MapEquipType > '0'";
			DataViewMapEquip.Sort = "MapEquipType ASC";
			DataViewUnresolvedEquip.RowFilter = "UnresolvedEquipType > '0'";
			DataViewUnresolvedEquip.Sort = "UnresolvedEquipType ASC";
			DataViewModelEquip.RowFilter = "ModelEquipType > '0'";
			DataViewModelEquip.Sort = "ModelEquipType Asc";
			DataViewResolvedEquip.RowFilter = "ResEquipType > '0'";
			DataViewResolvedEquip.Sort = "ResEquipType ASC";
		}

		/// <summary>
		/// Shows STD rows with a non-empty A1 sorted by A0, and MPT rows with a section name; Next
		/// is disabled.
		/// </summary>
		private void LoadPreviewAndExport()
		{
			DataGridSTD.Visible = true;
			DataViewStd.RowFilter = "A1 <> ''";
			DataViewStd.Sort = "A0 ASC";
			DataViewMpt.RowFilter = "SectionName <> ''";
			DataViewMpt.Sort = "SectionName ASC";
			WizardControl1.NextButtonEnabled = false;
		}

		/// <summary>
		/// Works like NewFileRecEquip but remembers only the folder, under EXPORTPATH.
		/// </summary>
		private string ExportFileLocSetup(string Filter, string Title)
		{
			SaveFileDialog1.Reset();
			SaveFileDialog1.Filter = Filter;
			SaveFileDialog1.Title = Title;
			SaveFileDialog1.InitialDirectory = My.Settings.Default.EXPORTPATH;
			System.Windows.Forms.DialogResult DialogResult = SaveFileDialog1.ShowDialog();
			if( DialogResult == System.Windows.Forms.DialogResult.OK )
			{
				string TempFilePath = SaveFileDialog1.FileName;
				int TempFileNameIndex = TempFilePath.LastIndexOfAny(new[] { '\\', '/' });
				string TempFileDir = Strings.Left(TempFilePath, TempFileNameIndex);
				My.Settings.Default.EXPORTPATH = TempFileDir;
				My.Settings.Default.Save();
				return SaveFileDialog1.FileName;
			}
			
			else
			{
				return "";
			}
		}
	}
}
