// Stand-in for ADODB.Recordset with a client cursor: Open reads every row of the Source query
// through Mono.Data.Sqlite into memory; AddNew and field changes are written back to the one
// table the query reads (INSERT, or UPDATE by rowid, with the values as parameters) on Update,
// or, as ADO does, when the cursor moves on, AddNew starts another row or the recordset closes.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Text;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace ADODB
{
    /// <summary>
    /// Values are read by name or position (Fields, Field.Value) with no type conversion, so a
    /// missing name or ordinal throws IndexOutOfRangeException or ArgumentOutOfRangeException here,
    /// where ADO through COM interop raises a COMException.
    /// </summary>
    public class Recordset
    {
        private const string RowIdColumn = "__rowid__";
        private Connection connection;
        private DataTable table;
        private string tableName;
        private int position;
        private DataRow pendingNew;
        private bool pendingEdit;

        public Recordset() { Fields = new Fields(this); }

        public object ActiveConnection { get; set; }
        public string Source { get; set; } = "";
        public LockTypeEnum LockType { get; set; } = LockTypeEnum.adLockReadOnly;
        public CursorTypeEnum CursorType { get; set; } = CursorTypeEnum.adOpenForwardOnly;
        public CursorLocationEnum CursorLocation { get; set; } = CursorLocationEnum.adUseServer;
        public Fields Fields { get; }

        /// <summary>0 closed, 1 open (ObjectStateEnum).</summary>
        public int State { get { return table == null ? 0 : 1; } }

        public Field this[object index] { get { return Fields[index]; } }

        /// <summary>
        /// The count is the number of rows held in memory, whatever the cursor type. ADO gives -1
        /// when it cannot tell the count, as with a forward-only server cursor, which is the
        /// default these properties start with.
        /// </summary>
        public int RecordCount { get { return Rows().Count; } }
        public bool EOF { get { return position >= Rows().Count; } }
        public bool BOF { get { return position < 0 || Rows().Count == 0; } }

        /// <summary>
        /// CursorType, LockType and Options are ignored. ADO refuses AddNew and field changes under
        /// adLockReadOnly, its default lock type and the default here too. This stub still accepts
        /// them for any single-table query.
        /// </summary>
        public void Open(object Source = null, object ActiveConnection = null,
            CursorTypeEnum CursorType = CursorTypeEnum.adOpenUnspecified,
            LockTypeEnum LockType = LockTypeEnum.adLockUnspecified, int Options = -1)
        {
            if (table != null) throw new InvalidOperationException("The recordset is already open.");
            if (Source is string) this.Source = (string)Source;
            if (ActiveConnection != null) this.ActiveConnection = ActiveConnection;
            connection = this.ActiveConnection as Connection;
            if (connection == null) throw new InvalidOperationException("The recordset has no open connection.");

            string sql = Connection.ToSqlite(this.Source);
            // A query on one table keeps each row's rowid, so that changes can be written back.
            Match m = Regex.Match(sql, @"^\s*select\s+\*\s+from\s+(\[[^\]]+\]|[^\s\[\],;]+)(\s+(where|order)\b.*)?\s*$",
                RegexOptions.IgnoreCase | RegexOptions.Singleline);
            // Only the form SELECT * FROM one table, optionally followed by WHERE or ORDER, can be
            // written back. ADO can also update other queries the provider allows, such as a
            // chosen list of columns.
            tableName = m.Success ? m.Groups[1].Value.Trim('[', ']') : null;
            if (tableName != null)
                sql = Regex.Replace(sql, @"^\s*select\s+\*", "SELECT *, rowid AS " + RowIdColumn, RegexOptions.IgnoreCase);

            // Values are kept as the file holds them (columns of type Object), as Jet's own
            // column types are not known here.
            var t = new DataTable();
            using (var cmd = new SqliteCommand(sql, connection.OpenDb()))
            using (var reader = cmd.ExecuteReader())
            {
                for (int i = 0; i < reader.FieldCount; i++)
                {
                    string name = reader.GetName(i);
                    while (t.Columns.Contains(name)) name += "_";
                    t.Columns.Add(name, typeof(object));
                }
                var values = new object[reader.FieldCount];
                while (reader.Read())
                {
                    reader.GetValues(values);
                    t.Rows.Add(values);
                }
            }
            t.AcceptChanges();
            table = t;
            position = 0;
            pendingNew = null;
            pendingEdit = false;
        }

        public void Close()
        {
            if (table == null) throw new InvalidOperationException("The recordset is not open.");
            if (pendingNew != null || pendingEdit) Update();
            table = null;
        }

        public void MoveFirst() { Flush(); position = 0; }

        public void MoveNext()
        {
            Flush();
            if (EOF) throw new InvalidOperationException("Either BOF or EOF is True.");
            position++;
        }

        public void AddNew()
        {
            Flush();
            if (tableName == null) throw new InvalidOperationException("The recordset cannot be updated.");
            pendingNew = Table().NewRow();
            Table().Rows.Add(pendingNew);
            position = Rows().Count - 1;
        }

        public void Update()
        {
            if (pendingNew != null) Insert(pendingNew);
            else if (pendingEdit) Save(Current());
            pendingNew = null;
            pendingEdit = false;
        }

        // ---- used by Field ----

        internal DataTable Table()
        {
            if (table == null) throw new InvalidOperationException("The recordset is not open.");
            return table;
        }

        internal List<DataColumn> Columns()
        {
            var list = new List<DataColumn>();
            foreach (DataColumn c in Table().Columns)
                if (c.ColumnName != RowIdColumn) list.Add(c);
            return list;
        }

        internal DataRow Current()
        {
            if (BOF || EOF) throw new InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.");
            return Rows()[position];
        }

        internal void Changed()
        {
            if (pendingNew == null) pendingEdit = true;
        }

        private List<DataRow> Rows()
        {
            var list = new List<DataRow>();
            foreach (DataRow r in Table().Rows) list.Add(r);
            return list;
        }

        private void Flush()
        {
            if (pendingNew != null || pendingEdit) Update();
        }

        private void Insert(DataRow row)
        {
            var names = new StringBuilder();
            var values = new StringBuilder();
            using (var cmd = new SqliteCommand(connection.OpenDb()))
            {
                foreach (DataColumn c in Columns())
                {
                    if (row.IsNull(c)) continue;
                    string p = "@p" + cmd.Parameters.Count;
                    names.Append(names.Length > 0 ? "," : "").Append('[').Append(c.ColumnName).Append(']');
                    values.Append(values.Length > 0 ? "," : "").Append(p);
                    cmd.Parameters.AddWithValue(p, row[c]);
                }
                cmd.CommandText = names.Length == 0
                    ? "INSERT INTO [" + tableName + "] DEFAULT VALUES"
                    : "INSERT INTO [" + tableName + "] (" + names + ") VALUES (" + values + ")";
                cmd.ExecuteNonQuery();
            }
            // Read the stored row back: counters and defaults are filled in by the database.
            using (var cmd = new SqliteCommand("SELECT *, rowid AS " + RowIdColumn + " FROM [" + tableName + "] WHERE rowid = last_insert_rowid()", connection.OpenDb()))
            using (var reader = cmd.ExecuteReader())
            {
                if (!reader.Read()) return;
                for (int i = 0; i < reader.FieldCount; i++)
                {
                    DataColumn c = row.Table.Columns[reader.GetName(i)];
                    if (c != null) row[c] = reader.IsDBNull(i) ? DBNull.Value : reader.GetValue(i);
                }
            }
            row.AcceptChanges();
        }

        private void Save(DataRow row)
        {
            var sets = new StringBuilder();
            using (var cmd = new SqliteCommand(connection.OpenDb()))
            {
                foreach (DataColumn c in Columns())
                {
                    string p = "@p" + cmd.Parameters.Count;
                    sets.Append(sets.Length > 0 ? "," : "").Append('[').Append(c.ColumnName).Append("]=").Append(p);
                    cmd.Parameters.AddWithValue(p, row[c]);
                }
                cmd.Parameters.AddWithValue("@rowid", row[RowIdColumn]);
                cmd.CommandText = "UPDATE [" + tableName + "] SET " + sets + " WHERE rowid = @rowid";
                cmd.ExecuteNonQuery();
            }
            row.AcceptChanges();
        }
    }

    /// <summary>Stand-in for ADODB.Fields: the columns of the recordset, by position or by name.</summary>
    public class Fields : IEnumerable
    {
        private readonly Recordset recordset;

        internal Fields(Recordset recordset) { this.recordset = recordset; }

        public int Count { get { return recordset.Columns().Count; } }

        public Field this[object index]
        {
            get
            {
                List<DataColumn> columns = recordset.Columns();
                string name = index as string;
                if (name == null) return new Field(recordset, columns[Convert.ToInt32(index)]);
                foreach (DataColumn c in columns)
                    if (string.Equals(c.ColumnName, name, StringComparison.OrdinalIgnoreCase)) return new Field(recordset, c);
                throw new IndexOutOfRangeException("Item cannot be found in the collection: " + name);
            }
        }

        public IEnumerator GetEnumerator()
        {
            foreach (DataColumn c in recordset.Columns()) yield return new Field(recordset, c);
        }
    }

    /// <summary>Stand-in for ADODB.Field: one column of the current record.</summary>
    public class Field
    {
        private readonly Recordset recordset;
        private readonly DataColumn column;

        internal Field(Recordset recordset, DataColumn column)
        {
            this.recordset = recordset;
            this.column = column;
        }

        public string Name { get { return column.ColumnName; } }

        public object Value
        {
            get { return recordset.Current()[column]; }
            set
            {
                recordset.Current()[column] = value ?? DBNull.Value;
                recordset.Changed();
            }
        }
    }
}
