using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Text;
using System.Windows.Forms;

namespace SYBELIA
{
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class Frm_Version : Form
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
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_Version));
			this.RichTextBox1 = new System.Windows.Forms.RichTextBox();
			this.SuspendLayout();
			//
			//RichTextBox1
			//
			this.RichTextBox1.Location = new System.Drawing.Point(12, 12);
			this.RichTextBox1.Name = "RichTextBox1";
			this.RichTextBox1.Size = new System.Drawing.Size(401, 242);
			this.RichTextBox1.TabIndex = 0;
			this.RichTextBox1.Text = resources.GetString("RichTextBox1.Text");
			//
			//Frm_Version
			//
			this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
			this.AutoScaleMode = AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(425, 266);
			this.Controls.Add(this.RichTextBox1);
			this.Name = "Frm_Version";
			this.Text = "Version Info";
			
			this.ResumeLayout(false);

			}
		internal System.Windows.Forms.RichTextBox RichTextBox1;

		}

}
