using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace SYBELIA
{
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class frm_SubFlags : Form
	{

		//Form overrides dispose to clean up the component list.
		[DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			try {
				if (disposing && components != null) {
					components.Dispose();
				}
			} finally {
				base.Dispose(disposing);
			}
		}

		//Required by the Windows Form Designer
		private System.ComponentModel.IContainer components = null;
		//NOTE: The following procedure is required by the Windows Form Designer
		//It can be modified using the Windows Form Designer.  
		//Do not modify it using the code editor.
		[DebuggerStepThrough()]
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frm_SubFlags));
			this.BtnResetFlipLines = new System.Windows.Forms.Button();
			this.BtnSubFlags = new System.Windows.Forms.Button();
			this.LblSubIDField = new System.Windows.Forms.Label();
			this.LblSubLayer = new System.Windows.Forms.Label();
			this.BtnNextSubIDField = new System.Windows.Forms.Button();
			this.CbSubIDField = new System.Windows.Forms.ComboBox();
			this.BtnNextSubLayer = new System.Windows.Forms.Button();
			this.CbSubLayer = new System.Windows.Forms.ComboBox();
			this.TreeViewSub = new System.Windows.Forms.TreeView();
			this.LblTreeViewSub = new System.Windows.Forms.Label();
			this.SuspendLayout();
			//
			//BtnResetFlipLines
			//
			this.BtnResetFlipLines.Font = new System.Drawing.Font("Microsoft Sans Serif", 12f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, Convert.ToByte(0));
			this.BtnResetFlipLines.Location = new System.Drawing.Point(416, 279);
			this.BtnResetFlipLines.Name = "BtnResetFlipLines";
			this.BtnResetFlipLines.Size = new System.Drawing.Size(142, 32);
			this.BtnResetFlipLines.TabIndex = 41;
			this.BtnResetFlipLines.Text = "Reset";
			this.BtnResetFlipLines.UseVisualStyleBackColor = true;
			this.BtnResetFlipLines.Click += new System.EventHandler(this.BtnReset_Click);
			//
			//BtnSubFlags
			//
			this.BtnSubFlags.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, Convert.ToByte(0));
			this.BtnSubFlags.Location = new System.Drawing.Point(415, 330);
			this.BtnSubFlags.Name = "BtnSubFlags";
			this.BtnSubFlags.Size = new System.Drawing.Size(143, 68);
			this.BtnSubFlags.TabIndex = 39;
			this.BtnSubFlags.Text = "Set Flags";
			this.BtnSubFlags.UseVisualStyleBackColor = true;
			this.BtnSubFlags.Click += new System.EventHandler(this.BtnSubFlags_Click);
			//
			//LblSubIDField
			//
			this.LblSubIDField.AutoSize = true;
			this.LblSubIDField.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, Convert.ToByte(0));
			this.LblSubIDField.Location = new System.Drawing.Point(13, 68);
			this.LblSubIDField.Name = "LblSubIDField";
			this.LblSubIDField.Size = new System.Drawing.Size(448, 13);
			this.LblSubIDField.TabIndex = 37;
			this.LblSubIDField.Text = "2)  CHOOSE THE SUBSTATION LAYER\'S SECTION IDENTIFICATION FIELD.";
			//
			//LblSubLayer
			//
			this.LblSubLayer.AutoSize = true;
			this.LblSubLayer.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, Convert.ToByte(0));
			this.LblSubLayer.Location = new System.Drawing.Point(13, 19);
			this.LblSubLayer.Name = "LblSubLayer";
			this.LblSubLayer.Size = new System.Drawing.Size(317, 13);
			this.LblSubLayer.TabIndex = 36;
			this.LblSubLayer.Text = "1)  CHOOSE THE MAP\'S SUBSTATION LAYER NAME.";
			//
			//BtnNextSubIDField
			//
			this.BtnNextSubIDField.Location = new System.Drawing.Point(485, 85);
			this.BtnNextSubIDField.Name = "BtnNextSubIDField";
			this.BtnNextSubIDField.Size = new System.Drawing.Size(73, 23);
			this.BtnNextSubIDField.TabIndex = 35;
			this.BtnNextSubIDField.Text = "Next >";
			this.BtnNextSubIDField.UseVisualStyleBackColor = true;
			this.BtnNextSubIDField.Click += new System.EventHandler(this.BtnNextSubIDField_Click);
			//
			//CbSubIDField
			//
			this.CbSubIDField.FormattingEnabled = true;
			this.CbSubIDField.Location = new System.Drawing.Point(31, 85);
			this.CbSubIDField.Name = "CbSubIDField";
			this.CbSubIDField.Size = new System.Drawing.Size(448, 21);
			this.CbSubIDField.TabIndex = 34;
			this.CbSubIDField.SelectionChangeCommitted += new System.EventHandler(this.CbSubIDField_SelectionChangeCommitted);
			//
			//BtnNextSubLayer
			//
			this.BtnNextSubLayer.Location = new System.Drawing.Point(485, 36);
			this.BtnNextSubLayer.Name = "BtnNextSubLayer";
			this.BtnNextSubLayer.Size = new System.Drawing.Size(73, 23);
			this.BtnNextSubLayer.TabIndex = 33;
			this.BtnNextSubLayer.Text = "Next >";
			this.BtnNextSubLayer.UseVisualStyleBackColor = true;
			this.BtnNextSubLayer.Click += new System.EventHandler(this.BtnNextSubLayer_Click);
			//
			//CbSubLayer
			//
			this.CbSubLayer.FormattingEnabled = true;
			this.CbSubLayer.Location = new System.Drawing.Point(31, 36);
			this.CbSubLayer.Name = "CbSubLayer";
			this.CbSubLayer.Size = new System.Drawing.Size(448, 21);
			this.CbSubLayer.TabIndex = 32;
			this.CbSubLayer.SelectionChangeCommitted += new System.EventHandler(this.CbSubLayer_SelectionChangeCommitted);
			//
			//TreeViewSub
			//
			this.TreeViewSub.CheckBoxes = true;
			this.TreeViewSub.Location = new System.Drawing.Point(31, 137);
			this.TreeViewSub.Name = "TreeViewSub";
			this.TreeViewSub.Size = new System.Drawing.Size(366, 261);
			this.TreeViewSub.TabIndex = 31;
			this.TreeViewSub.AfterCheck += new System.Windows.Forms.TreeViewEventHandler(this.TreeViewSubs_AfterCheck);
			//
			//LblTreeViewSub
			//
			this.LblTreeViewSub.AutoSize = true;
			this.LblTreeViewSub.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, Convert.ToByte(0));
			this.LblTreeViewSub.Location = new System.Drawing.Point(13, 120);
			this.LblTreeViewSub.Name = "LblTreeViewSub";
			this.LblTreeViewSub.Size = new System.Drawing.Size(323, 13);
			this.LblTreeViewSub.TabIndex = 30;
			this.LblTreeViewSub.Text = "3)  CHOOSE THE SUBSTATION(S) TO SET FLAGS ON.";
			//
			//frm_SubFlags
			//
			this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
			this.AutoScaleMode = AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(575, 415);
			this.Controls.Add(this.BtnResetFlipLines);
			this.Controls.Add(this.BtnSubFlags);
			this.Controls.Add(this.LblSubIDField);
			this.Controls.Add(this.LblSubLayer);
			this.Controls.Add(this.BtnNextSubIDField);
			this.Controls.Add(this.CbSubIDField);
			this.Controls.Add(this.BtnNextSubLayer);
			this.Controls.Add(this.CbSubLayer);
			this.Controls.Add(this.TreeViewSub);
			this.Controls.Add(this.LblTreeViewSub);
			this.Icon = (Icon)resources.GetObject("$this.Icon");
			this.Name = "frm_SubFlags";
			this.StartPosition = FormStartPosition.CenterScreen;
			this.Text = "Set Sub Flags";
			this.Load += new System.EventHandler(this.frm_SubFlags_Load);
			this.ResumeLayout(false);
			this.PerformLayout();

			}

		internal System.Windows.Forms.Button BtnResetFlipLines;
		internal System.Windows.Forms.Button BtnSubFlags;
		internal System.Windows.Forms.Label LblSubIDField;
		internal System.Windows.Forms.Label LblSubLayer;
		internal System.Windows.Forms.Button BtnNextSubIDField;
		internal System.Windows.Forms.ComboBox CbSubIDField;
		internal System.Windows.Forms.Button BtnNextSubLayer;
		internal System.Windows.Forms.ComboBox CbSubLayer;
		internal System.Windows.Forms.TreeView TreeViewSub;
		internal System.Windows.Forms.Label LblTreeViewSub;
		}

}
