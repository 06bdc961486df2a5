using System;
using System.Data;
using System.Reflection;

namespace SYBELIA
{
    /// <summary>
    /// Shared base of the hand-written typed DataSets (no .xsd generation here): a table built
    /// from (names, type) pairs, where names may list several columns separated by spaces, with
    /// the typed row class TRow and the typed Count.
    /// </summary>
    public class TypedTable<TRow> : TypedTableBase<TRow> where TRow : DataRow
    {
        public TypedTable() { }

        public TypedTable(string tableName, params (string Names, Type Type)[] columns)
        {
            TableName = tableName;
            foreach (var column in columns)
                foreach (string name in column.Names.Split(' '))
                    Columns.Add(name, column.Type);
        }

        public int Count => Rows.Count;

        protected override Type GetRowType() => typeof(TRow);

        protected override DataRow NewRowFromBuilder(DataRowBuilder builder) =>
            typeof(TRow) == typeof(DataRow) ? base.NewRowFromBuilder(builder)
            : (DataRow)Activator.CreateInstance(typeof(TRow), BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic, null, new object[] { builder }, null);

        protected override DataTable CreateInstance() => new TypedTable<TRow>();
    }

    /// <summary>Base of the hand-written typed DataSets: name and namespace as the designer gives them.</summary>
    public class TypedDataSet : DataSet
    {
        protected TypedDataSet()
        {
            DataSetName = GetType().Name;
            Namespace = "http://tempuri.org/" + GetType().Name + ".xsd";
        }

        protected TypedTable<TRow> Add<TRow>(string tableName, params (string Names, Type Type)[] columns) where TRow : DataRow
        {
            var table = new TypedTable<TRow>(tableName, columns);
            Tables.Add(table);
            return table;
        }
    }
}
