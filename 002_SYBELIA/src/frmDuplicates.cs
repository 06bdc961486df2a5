/*
 * Builds a fixed-size window titled as an aborted update, with a header label docked above a list
 * box filling the rest.
 */
using System.Windows.Forms;

namespace SYBELIA
{
    /// <summary>Lists the element IDs that occur more than once; the caller fills the list and appends the count to label2.</summary>
    public partial class frmDuplicates : Form
    {
        /// <summary>
        /// Public so the caller can add entries directly.
        /// </summary>
        public ListBox listBox1;
        public Label label2;

        public frmDuplicates()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The fill-docked list box is added before the top-docked label, so it takes only the
        /// space below the label.
        /// </summary>
        private void InitializeComponent()
        {
            this.label2 = new System.Windows.Forms.Label();
            this.listBox1 = new System.Windows.Forms.ListBox();
            this.SuspendLayout();
            //
            //label2
            //
            this.label2.Dock = System.Windows.Forms.DockStyle.Top;
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(300, 24);
            this.label2.Text = "Duplicate Element IDs: ";
            //
            //listBox1
            //
            this.listBox1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.listBox1.Name = "listBox1";
            this.listBox1.TabIndex = 0;
            //
            //frmDuplicates
            //
            this.ClientSize = new System.Drawing.Size(300, 320);
            this.Controls.Add(this.listBox1);
            this.Controls.Add(this.label2);
            this.Name = "frmDuplicates";
            this.Text = "Duplicate Element IDs - Update Aborted";
            this.ResumeLayout(false);
        }
    }
}
