namespace SYBELIA
{
    using Microsoft.VisualBasic.CompilerServices;
    using System.Diagnostics;
    using System.Drawing;
    using System.Windows.Forms;

    [DesignerGenerated()]
    public partial class frm_SplitLines : Form
    {
        internal ComboBox CbSubLayer;
        internal Button BtnNextSubLayer;
        internal ComboBox CbSubIDField;
        internal Button BtnNextSubIDField;
        internal Label LblSubLayer;
        internal Label LblSubIDField;
        internal Label LblTreeViewSub;
        internal TreeView TreeViewSub;
        internal Button BtnNextTreeViewSub;
        internal Button BtnNextTreeViewLine;
        internal TreeView TreeViewLine;
        internal Label LblTreeViewLine;
        internal Button BtnNextTreeViewPoint;
        internal TreeView TreeViewPoint;
        internal Label LblTreeViewPoint;
        internal Button BtnSplitLines;
        internal Button BtnCancelSplitLines;
        internal Label LblSubTracker;
        internal ProgressBar PBPointSplitLines;
        internal Label LblPointTracker;
        internal ListBox LBErrorList;
        internal Button BtnErrorListContinue;
        internal Button BtnResetSplitLines;
        internal ContextMenuStrip ContextMenuStrip1;
        internal ToolStripMenuItem CMS1_CopyClipboard;
        private System.ComponentModel.IContainer components;

        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frm_SplitLines));
            this.CbSubLayer = new System.Windows.Forms.ComboBox();
            this.BtnNextSubLayer = new System.Windows.Forms.Button();
            this.CbSubIDField = new System.Windows.Forms.ComboBox();
            this.BtnNextSubIDField = new System.Windows.Forms.Button();
            this.LblSubLayer = new System.Windows.Forms.Label();
            this.LblSubIDField = new System.Windows.Forms.Label();
            this.LblTreeViewSub = new System.Windows.Forms.Label();
            this.TreeViewSub = new System.Windows.Forms.TreeView();
            this.BtnNextTreeViewSub = new System.Windows.Forms.Button();
            this.BtnNextTreeViewLine = new System.Windows.Forms.Button();
            this.TreeViewLine = new System.Windows.Forms.TreeView();
            this.LblTreeViewLine = new System.Windows.Forms.Label();
            this.BtnNextTreeViewPoint = new System.Windows.Forms.Button();
            this.TreeViewPoint = new System.Windows.Forms.TreeView();
            this.LblTreeViewPoint = new System.Windows.Forms.Label();
            this.BtnSplitLines = new System.Windows.Forms.Button();
            this.BtnCancelSplitLines = new System.Windows.Forms.Button();
            this.LblSubTracker = new System.Windows.Forms.Label();
            this.PBPointSplitLines = new System.Windows.Forms.ProgressBar();
            this.LblPointTracker = new System.Windows.Forms.Label();
            this.LBErrorList = new System.Windows.Forms.ListBox();
            this.ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
            this.CMS1_CopyClipboard = new System.Windows.Forms.ToolStripMenuItem();
            this.BtnErrorListContinue = new System.Windows.Forms.Button();
            this.BtnResetSplitLines = new System.Windows.Forms.Button();
            this.ContextMenuStrip1.SuspendLayout();
            this.SuspendLayout();
            // 
            // CbSubLayer
            // 
            this.CbSubLayer.FormattingEnabled = true;
            this.CbSubLayer.Location = new System.Drawing.Point(85, 36);
            this.CbSubLayer.Name = "CbSubLayer";
            this.CbSubLayer.Size = new System.Drawing.Size(448, 21);
            this.CbSubLayer.TabIndex = 0;
            this.CbSubLayer.SelectionChangeCommitted += new System.EventHandler(this.CbSubLayer_SelectionChangeCommitted);
            // 
            // BtnNextSubLayer
            // 
            this.BtnNextSubLayer.Location = new System.Drawing.Point(539, 36);
            this.BtnNextSubLayer.Name = "BtnNextSubLayer";
            this.BtnNextSubLayer.Size = new System.Drawing.Size(73, 23);
            this.BtnNextSubLayer.TabIndex = 1;
            this.BtnNextSubLayer.Text = "Next >";
            this.BtnNextSubLayer.UseVisualStyleBackColor = true;
            this.BtnNextSubLayer.Click += new System.EventHandler(this.BtnNextSubLayer_Click);
            // 
            // CbSubIDField
            // 
            this.CbSubIDField.FormattingEnabled = true;
            this.CbSubIDField.Location = new System.Drawing.Point(85, 85);
            this.CbSubIDField.Name = "CbSubIDField";
            this.CbSubIDField.Size = new System.Drawing.Size(448, 21);
            this.CbSubIDField.TabIndex = 2;
            this.CbSubIDField.SelectionChangeCommitted += new System.EventHandler(this.CbSubIDField_SelectionChangeCommitted);
            // 
            // BtnNextSubIDField
            // 
            this.BtnNextSubIDField.Location = new System.Drawing.Point(539, 85);
            this.BtnNextSubIDField.Name = "BtnNextSubIDField";
            this.BtnNextSubIDField.Size = new System.Drawing.Size(73, 23);
            this.BtnNextSubIDField.TabIndex = 3;
            this.BtnNextSubIDField.Text = "Next >";
            this.BtnNextSubIDField.UseVisualStyleBackColor = true;
            this.BtnNextSubIDField.Click += new System.EventHandler(this.BtnNextSubIDField_Click);
            // 
            // LblSubLayer
            // 
            this.LblSubLayer.AutoSize = true;
            this.LblSubLayer.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Underline))), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.LblSubLayer.Location = new System.Drawing.Point(67, 19);
            this.LblSubLayer.Name = "LblSubLayer";
            this.LblSubLayer.Size = new System.Drawing.Size(317, 13);
            this.LblSubLayer.TabIndex = 4;
            this.LblSubLayer.Text = "1)  CHOOSE THE MAP\'S SUBSTATION LAYER NAME.";
            // 
            // LblSubIDField
            // 
            this.LblSubIDField.AutoSize = true;
            this.LblSubIDField.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Underline))), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.LblSubIDField.Location = new System.Drawing.Point(67, 68);
            this.LblSubIDField.Name = "LblSubIDField";
            this.LblSubIDField.Size = new System.Drawing.Size(448, 13);
            this.LblSubIDField.TabIndex = 5;
            this.LblSubIDField.Text = "2)  CHOOSE THE SUBSTATION LAYER\'S SECTION IDENTIFICATION FIELD.";
            // 
            // LblTreeViewSub
            // 
            this.LblTreeViewSub.AutoSize = true;
            this.LblTreeViewSub.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Underline))), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.LblTreeViewSub.Location = new System.Drawing.Point(67, 117);
            this.LblTreeViewSub.Name = "LblTreeViewSub";
            this.LblTreeViewSub.Size = new System.Drawing.Size(374, 13);
            this.LblTreeViewSub.TabIndex = 6;
            this.LblTreeViewSub.Text = "3)  CHOOSE THE SUBSTATION(S) TO RUN \"SPLIT LINES\" ON.";
            // 
            // TreeViewSub
            // 
            this.TreeViewSub.CheckBoxes = true;
            this.TreeViewSub.Location = new System.Drawing.Point(85, 134);
            this.TreeViewSub.Name = "TreeViewSub";
            this.TreeViewSub.Size = new System.Drawing.Size(448, 160);
            this.TreeViewSub.TabIndex = 7;
            this.TreeViewSub.AfterCheck += new System.Windows.Forms.TreeViewEventHandler(this.TreeViewSubs_AfterCheck);
            // 
            // BtnNextTreeViewSub
            // 
            this.BtnNextTreeViewSub.Location = new System.Drawing.Point(538, 271);
            this.BtnNextTreeViewSub.Name = "BtnNextTreeViewSub";
            this.BtnNextTreeViewSub.Size = new System.Drawing.Size(73, 23);
            this.BtnNextTreeViewSub.TabIndex = 8;
            this.BtnNextTreeViewSub.Text = "Next >";
            this.BtnNextTreeViewSub.UseVisualStyleBackColor = true;
            this.BtnNextTreeViewSub.Click += new System.EventHandler(this.BtnNextTreeViewSub_Click);
            // 
            // BtnNextTreeViewLine
            // 
            this.BtnNextTreeViewLine.Location = new System.Drawing.Point(538, 462);
            this.BtnNextTreeViewLine.Name = "BtnNextTreeViewLine";
            this.BtnNextTreeViewLine.Size = new System.Drawing.Size(73, 23);
            this.BtnNextTreeViewLine.TabIndex = 11;
            this.BtnNextTreeViewLine.Text = "Next >";
            this.BtnNextTreeViewLine.UseVisualStyleBackColor = true;
            this.BtnNextTreeViewLine.Click += new System.EventHandler(this.BtnNextTreeViewLine_Click);
            // 
            // TreeViewLine
            // 
            this.TreeViewLine.CheckBoxes = true;
            this.TreeViewLine.Location = new System.Drawing.Point(85, 325);
            this.TreeViewLine.Name = "TreeViewLine";
            this.TreeViewLine.Size = new System.Drawing.Size(448, 160);
            this.TreeViewLine.TabIndex = 10;
            this.TreeViewLine.AfterCheck += new System.Windows.Forms.TreeViewEventHandler(this.TreeViewLine_AfterCheck);
            // 
            // LblTreeViewLine
            // 
            this.LblTreeViewLine.AutoSize = true;
            this.LblTreeViewLine.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Underline))), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.LblTreeViewLine.Location = new System.Drawing.Point(67, 308);
            this.LblTreeViewLine.Name = "LblTreeViewLine";
            this.LblTreeViewLine.Size = new System.Drawing.Size(262, 13);
            this.LblTreeViewLine.TabIndex = 9;
            this.LblTreeViewLine.Text = "4)  CHOOSE THE LINE LAYER(S) TO SPLIT.";
            // 
            // BtnNextTreeViewPoint
            // 
            this.BtnNextTreeViewPoint.Location = new System.Drawing.Point(538, 654);
            this.BtnNextTreeViewPoint.Name = "BtnNextTreeViewPoint";
            this.BtnNextTreeViewPoint.Size = new System.Drawing.Size(73, 23);
            this.BtnNextTreeViewPoint.TabIndex = 14;
            this.BtnNextTreeViewPoint.Text = "Next >";
            this.BtnNextTreeViewPoint.UseVisualStyleBackColor = true;
            this.BtnNextTreeViewPoint.Click += new System.EventHandler(this.BtnNextTreeViewPoint_Click);
            // 
            // TreeViewPoint
            // 
            this.TreeViewPoint.BackColor = System.Drawing.SystemColors.Window;
            this.TreeViewPoint.CheckBoxes = true;
            this.TreeViewPoint.Location = new System.Drawing.Point(85, 517);
            this.TreeViewPoint.Name = "TreeViewPoint";
            this.TreeViewPoint.Size = new System.Drawing.Size(448, 160);
            this.TreeViewPoint.TabIndex = 13;
            this.TreeViewPoint.AfterCheck += new System.Windows.Forms.TreeViewEventHandler(this.TreeViewPoint_AfterCheck);
            // 
            // LblTreeViewPoint
            // 
            this.LblTreeViewPoint.AutoSize = true;
            this.LblTreeViewPoint.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Underline))), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.LblTreeViewPoint.Location = new System.Drawing.Point(67, 500);
            this.LblTreeViewPoint.Name = "LblTreeViewPoint";
            this.LblTreeViewPoint.Size = new System.Drawing.Size(370, 13);
            this.LblTreeViewPoint.TabIndex = 12;
            this.LblTreeViewPoint.Text = "5)  CHOOSE WHICH POINT LAYER(S) TO SPLIT THE LINE AT.";
            // 
            // BtnSplitLines
            // 
            this.BtnSplitLines.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Underline))), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.BtnSplitLines.Location = new System.Drawing.Point(538, 689);
            this.BtnSplitLines.Name = "BtnSplitLines";
            this.BtnSplitLines.Size = new System.Drawing.Size(143, 68);
            this.BtnSplitLines.TabIndex = 15;
            this.BtnSplitLines.Text = "Split Lines";
            this.BtnSplitLines.UseVisualStyleBackColor = true;
            this.BtnSplitLines.Click += new System.EventHandler(this.BtnSplitLines_Click);
            // 
            // BtnCancelSplitLines
            // 
            this.BtnCancelSplitLines.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Underline))), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.BtnCancelSplitLines.Location = new System.Drawing.Point(539, 802);
            this.BtnCancelSplitLines.Name = "BtnCancelSplitLines";
            this.BtnCancelSplitLines.Size = new System.Drawing.Size(142, 32);
            this.BtnCancelSplitLines.TabIndex = 16;
            this.BtnCancelSplitLines.Text = "Exit";
            this.BtnCancelSplitLines.UseVisualStyleBackColor = true;
            this.BtnCancelSplitLines.Click += new System.EventHandler(this.BtnCancelSplitLines_Click);
            // 
            // LblSubTracker
            // 
            this.LblSubTracker.AutoSize = true;
            this.LblSubTracker.Location = new System.Drawing.Point(68, 734);
            this.LblSubTracker.Name = "LblSubTracker";
            this.LblSubTracker.Size = new System.Drawing.Size(39, 13);
            this.LblSubTracker.TabIndex = 17;
            this.LblSubTracker.Text = "Label1";
            // 
            // PBPointSplitLines
            // 
            this.PBPointSplitLines.Location = new System.Drawing.Point(68, 780);
            this.PBPointSplitLines.Name = "PBPointSplitLines";
            this.PBPointSplitLines.Size = new System.Drawing.Size(447, 23);
            this.PBPointSplitLines.TabIndex = 18;
            // 
            // LblPointTracker
            // 
            this.LblPointTracker.AutoSize = true;
            this.LblPointTracker.Location = new System.Drawing.Point(68, 758);
            this.LblPointTracker.Name = "LblPointTracker";
            this.LblPointTracker.Size = new System.Drawing.Size(39, 13);
            this.LblPointTracker.TabIndex = 19;
            this.LblPointTracker.Text = "Label1";
            // 
            // LBErrorList
            // 
            this.LBErrorList.ContextMenuStrip = this.ContextMenuStrip1;
            this.LBErrorList.FormattingEnabled = true;
            this.LBErrorList.Location = new System.Drawing.Point(129, 134);
            this.LBErrorList.Name = "LBErrorList";
            this.LBErrorList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended;
            this.LBErrorList.Size = new System.Drawing.Size(418, 498);
            this.LBErrorList.TabIndex = 20;
            // 
            // ContextMenuStrip1
            // 
            this.ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.CMS1_CopyClipboard});
            this.ContextMenuStrip1.Name = "ContextMenuStrip1";
            this.ContextMenuStrip1.ShowImageMargin = false;
            this.ContextMenuStrip1.Size = new System.Drawing.Size(150, 26);
            // 
            // CMS1_CopyClipboard
            // 
            this.CMS1_CopyClipboard.Name = "CMS1_CopyClipboard";
            this.CMS1_CopyClipboard.Size = new System.Drawing.Size(149, 22);
            this.CMS1_CopyClipboard.Text = "Copy To Clipboard";
            this.CMS1_CopyClipboard.Click += new System.EventHandler(this.CMS1_CopyClipboard_Click);
            // 
            // BtnErrorListContinue
            // 
            this.BtnErrorListContinue.Location = new System.Drawing.Point(460, 638);
            this.BtnErrorListContinue.Name = "BtnErrorListContinue";
            this.BtnErrorListContinue.Size = new System.Drawing.Size(73, 23);
            this.BtnErrorListContinue.TabIndex = 21;
            this.BtnErrorListContinue.Text = "Continue";
            this.BtnErrorListContinue.UseVisualStyleBackColor = true;
            this.BtnErrorListContinue.Click += new System.EventHandler(this.BtnErrorListContinue_Click);
            // 
            // BtnResetSplitLines
            // 
            this.BtnResetSplitLines.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Underline))), System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.BtnResetSplitLines.Location = new System.Drawing.Point(539, 763);
            this.BtnResetSplitLines.Name = "BtnResetSplitLines";
            this.BtnResetSplitLines.Size = new System.Drawing.Size(142, 32);
            this.BtnResetSplitLines.TabIndex = 23;
            this.BtnResetSplitLines.Text = "Reset";
            this.BtnResetSplitLines.UseVisualStyleBackColor = true;
            this.BtnResetSplitLines.Click += new System.EventHandler(this.BtnResetSplitLines_Click);
            // 
            // frm_SplitLines
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(693, 839);
            this.Controls.Add(this.BtnResetSplitLines);
            this.Controls.Add(this.BtnErrorListContinue);
            this.Controls.Add(this.LBErrorList);
            this.Controls.Add(this.LblPointTracker);
            this.Controls.Add(this.PBPointSplitLines);
            this.Controls.Add(this.LblSubTracker);
            this.Controls.Add(this.BtnCancelSplitLines);
            this.Controls.Add(this.BtnSplitLines);
            this.Controls.Add(this.BtnNextTreeViewPoint);
            this.Controls.Add(this.TreeViewPoint);
            this.Controls.Add(this.LblTreeViewPoint);
            this.Controls.Add(this.BtnNextTreeViewLine);
            this.Controls.Add(this.TreeViewLine);
            this.Controls.Add(this.LblTreeViewLine);
            this.Controls.Add(this.BtnNextTreeViewSub);
            this.Controls.Add(this.TreeViewSub);
            this.Controls.Add(this.LblTreeViewSub);
            this.Controls.Add(this.LblSubIDField);
            this.Controls.Add(this.LblSubLayer);
            this.Controls.Add(this.BtnNextSubIDField);
            this.Controls.Add(this.CbSubIDField);
            this.Controls.Add(this.BtnNextSubLayer);
            this.Controls.Add(this.CbSubLayer);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "frm_SplitLines";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Split Lines";
            this.Load += new System.EventHandler(this.frm_SplitLines_Load);
            this.ContextMenuStrip1.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();

        }
    }
}
