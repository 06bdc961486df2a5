namespace SYBELIA {
    partial class frm_FlipLines
    {
        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frm_FlipLines));
            this.TreeViewSub = new System.Windows.Forms.TreeView();
            this.LblTreeViewSub = new System.Windows.Forms.Label();
            this.LblSubIDField = new System.Windows.Forms.Label();
            this.LblSubLayer = new System.Windows.Forms.Label();
            this.BtnNextSubIDField = new System.Windows.Forms.Button();
            this.CbSubIDField = new System.Windows.Forms.ComboBox();
            this.BtnNextSubLayer = new System.Windows.Forms.Button();
            this.CbSubLayer = new System.Windows.Forms.ComboBox();
            this.BtnNextTreeViewSub = new System.Windows.Forms.Button();
            this.BtnResetFlipLines = new System.Windows.Forms.Button();
            this.BtnCancelFlipLines = new System.Windows.Forms.Button();
            this.BtnFlipLines = new System.Windows.Forms.Button();
            this.PBSelectionFlipLines = new System.Windows.Forms.ProgressBar();
            this.LblSubTracker = new System.Windows.Forms.Label();
            this.LblSelectionTracker = new System.Windows.Forms.Label();
            this.button1 = new System.Windows.Forms.Button();
            this.SF1 = new System.Windows.Forms.SaveFileDialog();
            this.SuspendLayout();
            // 
            // TreeViewSub
            // 
            this.TreeViewSub.CheckBoxes = true;
            this.TreeViewSub.Location = new System.Drawing.Point(80, 136);
            this.TreeViewSub.Name = "TreeViewSub";
            this.TreeViewSub.Size = new System.Drawing.Size(448, 160);
            this.TreeViewSub.TabIndex = 9;
            this.TreeViewSub.AfterCheck += new System.Windows.Forms.TreeViewEventHandler(this.TreeViewSubs_AfterCheck);
            // 
            // LblTreeViewSub
            // 
            this.LblTreeViewSub.AutoSize = true;
            this.LblTreeViewSub.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.LblTreeViewSub.Location = new System.Drawing.Point(62, 119);
            this.LblTreeViewSub.Name = "LblTreeViewSub";
            this.LblTreeViewSub.Size = new System.Drawing.Size(365, 13);
            this.LblTreeViewSub.TabIndex = 8;
            this.LblTreeViewSub.Text = "3)  CHOOSE THE SUBSTATION(S) TO RUN \"FLIP LINES\" ON.";
            // 
            // LblSubIDField
            // 
            this.LblSubIDField.AutoSize = true;
            this.LblSubIDField.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.LblSubIDField.Location = new System.Drawing.Point(62, 67);
            this.LblSubIDField.Name = "LblSubIDField";
            this.LblSubIDField.Size = new System.Drawing.Size(448, 13);
            this.LblSubIDField.TabIndex = 15;
            this.LblSubIDField.Text = "2)  CHOOSE THE SUBSTATION LAYER\'S SECTION IDENTIFICATION FIELD.";
            // 
            // LblSubLayer
            // 
            this.LblSubLayer.AutoSize = true;
            this.LblSubLayer.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.LblSubLayer.Location = new System.Drawing.Point(62, 18);
            this.LblSubLayer.Name = "LblSubLayer";
            this.LblSubLayer.Size = new System.Drawing.Size(317, 13);
            this.LblSubLayer.TabIndex = 14;
            this.LblSubLayer.Text = "1)  CHOOSE THE MAP\'S SUBSTATION LAYER NAME.";
            // 
            // BtnNextSubIDField
            // 
            this.BtnNextSubIDField.Location = new System.Drawing.Point(534, 84);
            this.BtnNextSubIDField.Name = "BtnNextSubIDField";
            this.BtnNextSubIDField.Size = new System.Drawing.Size(73, 23);
            this.BtnNextSubIDField.TabIndex = 13;
            this.BtnNextSubIDField.Text = "Next >";
            this.BtnNextSubIDField.UseVisualStyleBackColor = true;
            this.BtnNextSubIDField.Click += new System.EventHandler(this.BtnNextSubIDField_Click);
            // 
            // CbSubIDField
            // 
            this.CbSubIDField.FormattingEnabled = true;
            this.CbSubIDField.Location = new System.Drawing.Point(80, 84);
            this.CbSubIDField.Name = "CbSubIDField";
            this.CbSubIDField.Size = new System.Drawing.Size(448, 21);
            this.CbSubIDField.TabIndex = 12;
            this.CbSubIDField.SelectionChangeCommitted += new System.EventHandler(this.CbSubIDField_SelectionChangeCommitted);
            // 
            // BtnNextSubLayer
            // 
            this.BtnNextSubLayer.Location = new System.Drawing.Point(534, 35);
            this.BtnNextSubLayer.Name = "BtnNextSubLayer";
            this.BtnNextSubLayer.Size = new System.Drawing.Size(73, 23);
            this.BtnNextSubLayer.TabIndex = 11;
            this.BtnNextSubLayer.Text = "Next >";
            this.BtnNextSubLayer.UseVisualStyleBackColor = true;
            this.BtnNextSubLayer.Click += new System.EventHandler(this.BtnNextSubLayer_Click);
            // 
            // CbSubLayer
            // 
            this.CbSubLayer.FormattingEnabled = true;
            this.CbSubLayer.Location = new System.Drawing.Point(80, 35);
            this.CbSubLayer.Name = "CbSubLayer";
            this.CbSubLayer.Size = new System.Drawing.Size(448, 21);
            this.CbSubLayer.TabIndex = 10;
            this.CbSubLayer.SelectionChangeCommitted += new System.EventHandler(this.CbSubLayer_SelectionChangeCommitted);
            // 
            // BtnNextTreeViewSub
            // 
            this.BtnNextTreeViewSub.Location = new System.Drawing.Point(534, 273);
            this.BtnNextTreeViewSub.Name = "BtnNextTreeViewSub";
            this.BtnNextTreeViewSub.Size = new System.Drawing.Size(73, 23);
            this.BtnNextTreeViewSub.TabIndex = 16;
            this.BtnNextTreeViewSub.Text = "Next >";
            this.BtnNextTreeViewSub.UseVisualStyleBackColor = true;
            this.BtnNextTreeViewSub.Click += new System.EventHandler(this.BtnNextTreeViewSub_Click);
            // 
            // BtnResetFlipLines
            // 
            this.BtnResetFlipLines.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.BtnResetFlipLines.Location = new System.Drawing.Point(534, 401);
            this.BtnResetFlipLines.Name = "BtnResetFlipLines";
            this.BtnResetFlipLines.Size = new System.Drawing.Size(142, 32);
            this.BtnResetFlipLines.TabIndex = 26;
            this.BtnResetFlipLines.Text = "Reset";
            this.BtnResetFlipLines.UseVisualStyleBackColor = true;
            this.BtnResetFlipLines.Click += new System.EventHandler(this.BtnResetSplitLines_Click);
            // 
            // BtnCancelFlipLines
            // 
            this.BtnCancelFlipLines.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.BtnCancelFlipLines.Location = new System.Drawing.Point(534, 440);
            this.BtnCancelFlipLines.Name = "BtnCancelFlipLines";
            this.BtnCancelFlipLines.Size = new System.Drawing.Size(142, 32);
            this.BtnCancelFlipLines.TabIndex = 25;
            this.BtnCancelFlipLines.Text = "Exit";
            this.BtnCancelFlipLines.UseVisualStyleBackColor = true;
            this.BtnCancelFlipLines.Click += new System.EventHandler(this.BtnCancelSplitLines_Click);
            // 
            // BtnFlipLines
            // 
            this.BtnFlipLines.Font = new System.Drawing.Font("Microsoft Sans Serif", 15.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.BtnFlipLines.Location = new System.Drawing.Point(533, 327);
            this.BtnFlipLines.Name = "BtnFlipLines";
            this.BtnFlipLines.Size = new System.Drawing.Size(143, 68);
            this.BtnFlipLines.TabIndex = 24;
            this.BtnFlipLines.Text = "Flip Lines";
            this.BtnFlipLines.UseVisualStyleBackColor = true;
            this.BtnFlipLines.Click += new System.EventHandler(this.BtnFlipLines_Click);
            // 
            // PBSelectionFlipLines
            // 
            this.PBSelectionFlipLines.AccessibleRole = System.Windows.Forms.AccessibleRole.None;
            this.PBSelectionFlipLines.Location = new System.Drawing.Point(80, 424);
            this.PBSelectionFlipLines.Name = "PBSelectionFlipLines";
            this.PBSelectionFlipLines.Size = new System.Drawing.Size(430, 23);
            this.PBSelectionFlipLines.TabIndex = 28;
            // 
            // LblSubTracker
            // 
            this.LblSubTracker.AutoSize = true;
            this.LblSubTracker.Location = new System.Drawing.Point(81, 375);
            this.LblSubTracker.Name = "LblSubTracker";
            this.LblSubTracker.Size = new System.Drawing.Size(39, 13);
            this.LblSubTracker.TabIndex = 27;
            this.LblSubTracker.Text = "Label1";
            // 
            // LblSelectionTracker
            // 
            this.LblSelectionTracker.AutoSize = true;
            this.LblSelectionTracker.Location = new System.Drawing.Point(81, 401);
            this.LblSelectionTracker.Name = "LblSelectionTracker";
            this.LblSelectionTracker.Size = new System.Drawing.Size(39, 13);
            this.LblSelectionTracker.TabIndex = 29;
            this.LblSelectionTracker.Text = "Label1";
            // 
            // button1
            // 
            this.button1.Location = new System.Drawing.Point(84, 454);
            this.button1.Name = "button1";
            this.button1.Size = new System.Drawing.Size(155, 23);
            this.button1.TabIndex = 30;
            this.button1.Text = "Export List of Flipped Lines";
            this.button1.UseVisualStyleBackColor = true;
            this.button1.Visible = false;
            this.button1.Click += new System.EventHandler(this.button1_Click);
            // 
            // SF1
            // 
            this.SF1.DefaultExt = "csv";
            this.SF1.Filter = "CSV Files|*.csv";
            // 
            // frm_FlipLines
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(693, 485);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.LblSelectionTracker);
            this.Controls.Add(this.PBSelectionFlipLines);
            this.Controls.Add(this.LblSubTracker);
            this.Controls.Add(this.BtnResetFlipLines);
            this.Controls.Add(this.BtnCancelFlipLines);
            this.Controls.Add(this.BtnFlipLines);
            this.Controls.Add(this.BtnNextTreeViewSub);
            this.Controls.Add(this.LblSubIDField);
            this.Controls.Add(this.LblSubLayer);
            this.Controls.Add(this.BtnNextSubIDField);
            this.Controls.Add(this.CbSubIDField);
            this.Controls.Add(this.BtnNextSubLayer);
            this.Controls.Add(this.CbSubLayer);
            this.Controls.Add(this.TreeViewSub);
            this.Controls.Add(this.LblTreeViewSub);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "frm_FlipLines";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Flip Lines";
            this.Load += new System.EventHandler(this.frm_FlipLines_Load);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        internal System.Windows.Forms.TreeView TreeViewSub;
        internal System.Windows.Forms.Label LblTreeViewSub;
        internal System.Windows.Forms.Label LblSubIDField;
        internal System.Windows.Forms.Label LblSubLayer;
        internal System.Windows.Forms.Button BtnNextSubIDField;
        internal System.Windows.Forms.ComboBox CbSubIDField;
        internal System.Windows.Forms.Button BtnNextSubLayer;
        internal System.Windows.Forms.ComboBox CbSubLayer;
        internal System.Windows.Forms.Button BtnNextTreeViewSub;
        internal System.Windows.Forms.Button BtnResetFlipLines;
        internal System.Windows.Forms.Button BtnCancelFlipLines;
        internal System.Windows.Forms.Button BtnFlipLines;
        internal System.Windows.Forms.ProgressBar PBSelectionFlipLines;
        internal System.Windows.Forms.Label LblSubTracker;
        internal System.Windows.Forms.Label LblSelectionTracker;
        private System.Windows.Forms.Button button1;
        private System.Windows.Forms.SaveFileDialog SF1;
    }
}
