/*
 * Builds five tables through TypedDataSet.Add, where each tuple gives space-separated column names
 * that share one type. The columns are added in the order listed, so tbl_MapEquip has three int
 * columns followed by two string columns. Only tbl_ResolvedEquip has its own row class; the other
 * four tables create plain DataRow rows.
 */
using System.Data;

namespace SYBELIA
{
    /// <summary>
    /// Typed DataSet of the reconcile page: model equipment (.seq), map equipment and its empty
    /// fields, the unresolved map equipment and the resolved pairs (.rec file).
    /// </summary>
    public class DataSetReconcileEquip : TypedDataSet
    {
        public TypedTable<DataRow> tbl_ModelEquip { get; }
        public TypedTable<DataRow> tbl_MapEquip { get; }
        public TypedTable<DataRow> tbl_EmptyEquipFields { get; }
        public TypedTable<DataRow> tbl_UnresolvedEquip { get; }
        public TypedTable<tbl_ResolvedEquipRow> tbl_ResolvedEquip { get; }

        public DataSetReconcileEquip()
        {
            tbl_ModelEquip = Add<DataRow>("tbl_ModelEquip", ("ModelEquipType ModelDeviceGroup", typeof(int)), ("ModelEquipDescription ModelEquipName", typeof(string)));
            tbl_MapEquip = Add<DataRow>("tbl_MapEquip", ("MapSectionType MapDeviceGroup MapEquipType", typeof(int)), ("MapEquipDescription MapEquipName", typeof(string)));
            tbl_EmptyEquipFields = Add<DataRow>("tbl_EmptyEquipFields", ("SectionType EquipType DeviceGroup", typeof(int)), ("SectionName ColumnName", typeof(string)));
            tbl_UnresolvedEquip = Add<DataRow>("tbl_UnresolvedEquip", ("UnresolvedSectionType UnresolvedDeviceGroup UnresolvedEquipType", typeof(int)),
                ("UnresolvedEquipDescription UnresolvedEquipName", typeof(string)));
            tbl_ResolvedEquip = Add<tbl_ResolvedEquipRow>("tbl_ResolvedEquip", ("ResEquipType", typeof(int)), ("ResEquipDescription ResModelEquipName ResMapEquipName", typeof(string)));
        }

        public class tbl_ResolvedEquipRow : DataRow
        {
            /// <summary>
            /// TypedTable.NewRowFromBuilder calls this internal constructor by reflection with
            /// non-public binding flags, so it must keep a single DataRowBuilder parameter or new
            /// rows of tbl_ResolvedEquip cannot be created.
            /// </summary>
            internal tbl_ResolvedEquipRow(DataRowBuilder builder) : base(builder) { }
        }
    }
}
