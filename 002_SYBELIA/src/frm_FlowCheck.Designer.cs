namespace SYBELIA
{
    partial class frm_FlowCheck
    {
        private System.ComponentModel.IContainer components = null;

        internal System.Windows.Forms.TreeView TreeViewLine;

        internal System.Windows.Forms.Label LblTreeViewLine;

        internal System.Windows.Forms.Button BtnFlowCheck;

        // Methods
        [System.Diagnostics.DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && (this.components != null))
                {
                    this.components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        [System.Diagnostics.DebuggerStepThrough]
        private void InitializeComponent()
        {
            this.TreeViewLine = new System.Windows.Forms.TreeView();
            base.Load += new System.EventHandler(this.frm_FlowCheck_Load);
            this.TreeViewLine.AfterCheck += new System.Windows.Forms.TreeViewEventHandler(this.TreeViewLine_AfterCheck);
            this.LblTreeViewLine = new System.Windows.Forms.Label();
            this.BtnFlowCheck = new System.Windows.Forms.Button();
            this.BtnFlowCheck.Click += new System.EventHandler(this.BtnFlowCheck_Click);
            base.SuspendLayout();
            this.TreeViewLine.CheckBoxes = true;
            this.TreeViewLine.Location = new System.Drawing.Point(34, 0x30);
            this.TreeViewLine.Name = "TreeViewLine";
            this.TreeViewLine.Size = new System.Drawing.Size(0x1c0, 0x116);
            this.TreeViewLine.TabIndex = 12;
            this.LblTreeViewLine.AutoSize = true;
            this.LblTreeViewLine.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, 0);
            this.LblTreeViewLine.Location = new System.Drawing.Point(0x10, 0x1f);
            this.LblTreeViewLine.Name = "LblTreeViewLine";
            this.LblTreeViewLine.Size = new System.Drawing.Size(0x106, 13);
            this.LblTreeViewLine.TabIndex = 11;
            this.LblTreeViewLine.Text = "4)  CHOOSE THE LINE LAYER(S) TO SPLIT.";
            this.BtnFlowCheck.Enabled = false;
            this.BtnFlowCheck.Location = new System.Drawing.Point(0x197, 0x164);
            this.BtnFlowCheck.Name = "BtnFlowCheck";
            this.BtnFlowCheck.Size = new System.Drawing.Size(0x4b, 0x17);
            this.BtnFlowCheck.TabIndex = 13;
            this.BtnFlowCheck.Text = "Button1";
            this.BtnFlowCheck.UseVisualStyleBackColor = true;
            base.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            base.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            base.ClientSize = new System.Drawing.Size(0x207, 0x2a9);
            base.Controls.Add(this.BtnFlowCheck);
            base.Controls.Add(this.TreeViewLine);
            base.Controls.Add(this.LblTreeViewLine);
            base.Name = "frm_FlowCheck";
            this.Text = "frm_FlowCheck";
            base.ResumeLayout(false);
            base.PerformLayout();
        }
    }
}
