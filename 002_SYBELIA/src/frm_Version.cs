/*
 * Shows a fixed version text loaded from the form's resources.
 */
namespace SYBELIA
{
    public partial class Frm_Version
    {
        public Frm_Version()
        {
            InitializeComponent();
        }
    }
}
