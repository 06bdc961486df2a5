using System.Data;

namespace SYBELIA
{
    /// <summary>Typed DataSet of the phase translation the user edits (PhaseTranslation.xml).</summary>
    public class DsPhaseTranslation : TypedDataSet
    {
        public TypedTable<DataRow> tbl_phase_translation { get; }

        public DsPhaseTranslation()
        {
            tbl_phase_translation = Add<DataRow>("tbl_phase_translation", ("ExistingPhase TranslateTo", typeof(string)));
        }
    }
}
