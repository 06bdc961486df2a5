using System.Windows.Forms;

namespace SYBELIA
{
    /// <summary>Lists the compiled rows that have no parent section; the caller binds and shapes the grid.</summary>
    public partial class Frm_MissingParents : Form
    {
        public DataGridView DGV_MissingParents;

        public Frm_MissingParents()
        {
            InitializeComponent();
            // The grid's window exists before the caller binds it: Mono builds the columns again when it creates the
            // window, which would drop the caller's shaping on Show.
            _ = this.DGV_MissingParents.Handle;
        }

        private void InitializeComponent()
        {
            this.DGV_MissingParents = new System.Windows.Forms.DataGridView();
            ((System.ComponentModel.ISupportInitialize)(this.DGV_MissingParents)).BeginInit();
            this.SuspendLayout();
            //
            //DGV_MissingParents
            //
            this.DGV_MissingParents.AllowUserToAddRows = false;
            this.DGV_MissingParents.AllowUserToDeleteRows = false;
            this.DGV_MissingParents.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DGV_MissingParents.Name = "DGV_MissingParents";
            this.DGV_MissingParents.ReadOnly = true;
            this.DGV_MissingParents.TabIndex = 0;
            //
            //Frm_MissingParents
            //
            this.ClientSize = new System.Drawing.Size(460, 360);
            this.Controls.Add(this.DGV_MissingParents);
            this.Name = "Frm_MissingParents";
            this.Text = "Missing Parents";
            ((System.ComponentModel.ISupportInitialize)(this.DGV_MissingParents)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
