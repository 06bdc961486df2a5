using System.Data;

namespace SYBELIA
{
    /// <summary>Typed DataSet of the PYXIS systems to update (Systems_To_Be_Updated.xml) and a phase translation table.</summary>
    public class Ds_Systems_To_Update : TypedDataSet
    {
        public TypedTable<DataRow> tbl_systems { get; }
        public TypedTable<DataRow> tbl_phase_translation { get; }

        public Ds_Systems_To_Update()
        {
            tbl_systems = Add<DataRow>("tbl_systems", ("SQLInstance DatabaseName", typeof(string)), ("UpdateSystem RestartPredictionEngine", typeof(bool)), ("RestartURL", typeof(string)));
            // A box the user leaves alone reads false, not DBNull (the form converts both flags with Convert.ToBoolean).
            tbl_systems.Columns["UpdateSystem"].DefaultValue = tbl_systems.Columns["RestartPredictionEngine"].DefaultValue = false;
            tbl_phase_translation = Add<DataRow>("tbl_phase_translation", ("ExistingPhase TranslateTo", typeof(string)));
        }
    }
}
