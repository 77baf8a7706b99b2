// Stand-in for SQL Server Compact (System.Data.SqlServerCe: SqlCeConnection, SqlCeCommand,
// SqlCeDataReader, SqlCeResultSet, SqlCeUpdatableRecord, SqlCeParameterCollection,
// ResultSetOptions), written from its caller DorraNex.Residential.Transport TransportMobile.vb. The .sdf named in the
// connection string is an SQLite database opened through Mono.Data.Sqlite; result sets are read
// into memory, and their Update/Insert are written back to the table they were read from.
using System.Collections.Generic;
using System.Data.Common;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    [Flags]
    public enum ResultSetOptions { None = 0, Updatable = 1, Scrollable = 2, Sensitive = 4, Insensitive = 8 }

    public class SqlCeConnection : DbConnection
    {
        private string _connectionString = "";
        internal SqliteConnection Inner;

        public SqlCeConnection() { }
        public SqlCeConnection(string connectionString) { ConnectionString = connectionString; }

        /// <summary>"Data Source='file.sdf'; Password='...'"; the password is not used by SQLite here.</summary>
        public override string ConnectionString { get { return _connectionString; } set { _connectionString = value ?? ""; } }

        private string DataSourceFile
        {
            get
            {
                var b = new DbConnectionStringBuilder { ConnectionString = _connectionString };
                object v;
                return b.TryGetValue("Data Source", out v) ? v.ToString().Trim('\'', '"') : "";
            }
        }

        public override void Open()
        {
            Inner = new SqliteConnection("Data Source=" + DataSourceFile);
            Inner.Open();
        }

        public override void Close() { if (Inner != null) { Inner.Close(); Inner = null; } }

        public new SqlCeCommand CreateCommand() { return new SqlCeCommand { Connection = this }; }
        protected override DbCommand CreateDbCommand() { return CreateCommand(); }

        public override string Database { get { return ""; } }
        public override string DataSource { get { return DataSourceFile; } }
        public override string ServerVersion { get { return "3.5"; } }
        public override ConnectionState State { get { return Inner == null ? ConnectionState.Closed : ConnectionState.Open; } }
        public override void ChangeDatabase(string databaseName) { throw new NotSupportedException(); }
        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel) { throw new NotSupportedException(); }
    }

    public class SqlCeParameterCollection : DbParameterCollection
    {
        internal readonly List<SqliteParameter> Items = new List<SqliteParameter>();

        public DbParameter AddWithValue(string name, object value)
        {
            var p = new SqliteParameter(name, value ?? DBNull.Value);
            Items.Add(p);
            return p;
        }

        public override int Add(object value) { Items.Add((SqliteParameter)value); return Items.Count - 1; }
        public override void AddRange(Array values) { foreach (object v in values) Add(v); }
        public override void Clear() { Items.Clear(); }
        public override bool Contains(object value) { return Items.Contains(value as SqliteParameter); }
        public override bool Contains(string value) { return IndexOf(value) >= 0; }
        public override void CopyTo(Array array, int index) { ((Collections.ICollection)Items).CopyTo(array, index); }
        public override int Count { get { return Items.Count; } }
        public override Collections.IEnumerator GetEnumerator() { return Items.GetEnumerator(); }
        protected override DbParameter GetParameter(int index) { return Items[index]; }
        protected override DbParameter GetParameter(string name) { return Items[IndexOf(name)]; }
        public override int IndexOf(object value) { return Items.IndexOf(value as SqliteParameter); }
        public override int IndexOf(string name) { return Items.FindIndex(p => p.ParameterName == name); }
        public override void Insert(int index, object value) { Items.Insert(index, (SqliteParameter)value); }
        public override bool IsFixedSize { get { return false; } }
        public override bool IsReadOnly { get { return false; } }
        public override bool IsSynchronized { get { return false; } }
        public override void Remove(object value) { Items.Remove(value as SqliteParameter); }
        public override void RemoveAt(int index) { Items.RemoveAt(index); }
        public override void RemoveAt(string name) { Items.RemoveAt(IndexOf(name)); }
        protected override void SetParameter(int index, DbParameter value) { Items[index] = (SqliteParameter)value; }
        protected override void SetParameter(string name, DbParameter value) { Items[IndexOf(name)] = (SqliteParameter)value; }
        public override object SyncRoot { get { return Items; } }
    }

    public class SqlCeCommand : DbCommand
    {
        private readonly SqlCeParameterCollection _parameters = new SqlCeParameterCollection();

        public override string CommandText { get; set; }
        public override CommandType CommandType { get; set; }
        public override int CommandTimeout { get; set; }
        public override bool DesignTimeVisible { get; set; }
        public override UpdateRowSource UpdatedRowSource { get; set; }
        public new SqlCeConnection Connection { get; set; }
        protected override DbConnection DbConnection { get { return Connection; } set { Connection = (SqlCeConnection)value; } }
        protected override DbTransaction DbTransaction { get; set; }
        public new SqlCeParameterCollection Parameters { get { return _parameters; } }
        protected override DbParameterCollection DbParameterCollection { get { return _parameters; } }
        public override void Cancel() { }
        public override void Prepare() { }
        protected override DbParameter CreateDbParameter() { return new SqliteParameter(); }

        /// <summary>The SQL to run: TableDirect names a table; SQL CE's @@IDENTITY is SQLite's last_insert_rowid().</summary>
        internal SqliteCommand Build()
        {
            if (Connection == null || Connection.Inner == null) throw new InvalidOperationException("The connection is not open.");
            string sql = CommandType == CommandType.TableDirect ? "SELECT * FROM [" + CommandText + "]" : CommandText;
            sql = Regex.Replace(sql, "@@IDENTITY", "last_insert_rowid()", RegexOptions.IgnoreCase);
            var cmd = new SqliteCommand(sql, Connection.Inner);
            foreach (SqliteParameter p in _parameters.Items) cmd.Parameters.Add(new SqliteParameter(p.ParameterName, p.Value));
            return cmd;
        }

        internal string TableName
        {
            get
            {
                if (CommandType == CommandType.TableDirect) return CommandText;
                Match m = Regex.Match(CommandText ?? "", @"\bFROM\s+\[?(\w+)\]?", RegexOptions.IgnoreCase);
                return m.Success ? m.Groups[1].Value : null;
            }
        }

        public override int ExecuteNonQuery() { using (var c = Build()) return c.ExecuteNonQuery(); }

        /// <summary>First column of the first row (an integer that fits is an Int32), or Nothing without rows.</summary>
        public override object ExecuteScalar()
        {
            using (var c = Build())
            using (var r = c.ExecuteReader())
                return r.Read() ? SqlCeDataReader.Narrow(r.GetValue(0)) : null;
        }

        public new SqlCeDataReader ExecuteReader() { return new SqlCeDataReader(this, false); }
        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior) { return ExecuteReader(); }

        public SqlCeResultSet ExecuteResultSet(ResultSetOptions options) { return new SqlCeResultSet(this, options); }
    }

    /// <summary>Rows read into memory with a cursor; Read moves forward.</summary>
    public class SqlCeDataReader : DbDataReader
    {
        internal DataTable Data;
        internal DataTable Schema;
        internal int Pos = -1;
        private bool _closed;

        internal SqlCeDataReader(SqlCeCommand cmd, bool schemaOnly)
        {
            using (var c = cmd.Build())
            using (var r = c.ExecuteReader(schemaOnly ? CommandBehavior.SchemaOnly : CommandBehavior.Default))
                Fill(r, !schemaOnly);
        }

        internal void Fill(SqliteDataReader r, bool rows)
        {
            Schema = r.GetSchemaTable();
            Data = new DataTable();
            for (int i = 0; i < r.FieldCount; i++)
            {
                string name = r.GetName(i), unique = name;
                for (int n = 1; Data.Columns.Contains(unique); n++) unique = name + n;
                Data.Columns.Add(unique, typeof(object));
            }
            if (!rows) return;
            var values = new object[r.FieldCount];
            while (r.Read())
            {
                r.GetValues(values);
                for (int i = 0; i < values.Length; i++) values[i] = Narrow(values[i]);
                Data.Rows.Add(values);
            }
        }

        internal static object Narrow(object v)
        {
            if (v is long && (long)v >= int.MinValue && (long)v <= int.MaxValue) return (int)(long)v;
            return v;
        }

        private DataRow Current
        {
            get
            {
                if (Pos < 0 || Pos >= Data.Rows.Count) throw new InvalidOperationException("No data exists for the row/column.");
                return Data.Rows[Pos];
            }
        }

        public override bool Read() { if (Pos < Data.Rows.Count) Pos++; return Pos < Data.Rows.Count; }
        public override bool HasRows { get { return Data.Rows.Count > 0; } }
        public override int FieldCount { get { return Data.Columns.Count; } }
        public override object this[int ordinal] { get { return GetValue(ordinal); } }
        public override object this[string name] { get { return GetValue(GetOrdinal(name)); } }
        public override object GetValue(int ordinal) { return Current[ordinal]; }
        public override string GetName(int ordinal) { return Schema.Rows[ordinal]["ColumnName"].ToString(); }

        public override int GetOrdinal(string name)
        {
            for (int i = 0; i < FieldCount; i++) if (string.Equals(GetName(i), name, StringComparison.OrdinalIgnoreCase)) return i;
            throw new IndexOutOfRangeException(name);
        }

        public override Type GetFieldType(int ordinal)
        {
            var t = Schema.Rows[ordinal]["DataType"] as Type;
            if (t == typeof(long)) return typeof(int);
            return t ?? typeof(object);
        }

        public override DataTable GetSchemaTable() { return Schema; }
        public override int GetValues(object[] values)
        {
            int n = Math.Min(values.Length, FieldCount);
            for (int i = 0; i < n; i++) values[i] = GetValue(i);
            return n;
        }

        public override bool IsDBNull(int ordinal) { object v = GetValue(ordinal); return v == null || v == DBNull.Value; }
        public override bool GetBoolean(int ordinal) { return Convert.ToBoolean(GetValue(ordinal)); }
        public override byte GetByte(int ordinal) { return Convert.ToByte(GetValue(ordinal)); }
        public override char GetChar(int ordinal) { return Convert.ToChar(GetValue(ordinal)); }
        public override DateTime GetDateTime(int ordinal) { return Convert.ToDateTime(GetValue(ordinal)); }
        public override decimal GetDecimal(int ordinal) { return Convert.ToDecimal(GetValue(ordinal)); }
        public override double GetDouble(int ordinal) { return Convert.ToDouble(GetValue(ordinal)); }
        public override float GetFloat(int ordinal) { return Convert.ToSingle(GetValue(ordinal)); }
        public override Guid GetGuid(int ordinal) { object v = GetValue(ordinal); return v is Guid ? (Guid)v : new Guid(v.ToString()); }
        public override short GetInt16(int ordinal) { return Convert.ToInt16(GetValue(ordinal)); }
        public override int GetInt32(int ordinal) { return Convert.ToInt32(GetValue(ordinal)); }
        public override long GetInt64(int ordinal) { return Convert.ToInt64(GetValue(ordinal)); }
        public override string GetString(int ordinal) { return Convert.ToString(GetValue(ordinal), CultureInfo.InvariantCulture); }
        public override string GetDataTypeName(int ordinal) { return GetFieldType(ordinal).Name; }

        public override long GetBytes(int ordinal, long dataOffset, byte[] buffer, int bufferOffset, int length)
        {
            var b = (byte[])GetValue(ordinal);
            if (buffer == null) return b.Length;
            int n = (int)Math.Min(length, b.Length - dataOffset);
            Array.Copy(b, dataOffset, buffer, bufferOffset, n);
            return n;
        }

        public override long GetChars(int ordinal, long dataOffset, char[] buffer, int bufferOffset, int length)
        {
            string s = GetString(ordinal);
            if (buffer == null) return s.Length;
            int n = (int)Math.Min(length, s.Length - dataOffset);
            s.CopyTo((int)dataOffset, buffer, bufferOffset, n);
            return n;
        }

        public override Collections.IEnumerator GetEnumerator() { return new DbEnumerator(this); }
        public override int Depth { get { return 0; } }
        public override bool IsClosed { get { return _closed; } }
        public override int RecordsAffected { get { return -1; } }
        public override bool NextResult() { return false; }
        public override void Close() { _closed = true; }
    }

    /// <summary>
    /// A result set of one table: rows can be read again (ReadFirst), changed (SetValue, Update) and
    /// added (CreateRecord, Insert). A TableDirect set reads its rows only when first asked.
    /// </summary>
    public class SqlCeResultSet : SqlCeDataReader
    {
        private readonly SqlCeCommand _cmd;
        private readonly string _table;
        private readonly ResultSetOptions _options;
        private bool _loaded;
        private DataRow _original;

        internal SqlCeResultSet(SqlCeCommand cmd, ResultSetOptions options) : base(cmd, cmd.CommandType == CommandType.TableDirect)
        {
            _cmd = new SqlCeCommand { Connection = cmd.Connection, CommandText = cmd.CommandText, CommandType = cmd.CommandType };
            foreach (SqliteParameter p in cmd.Parameters.Items) _cmd.Parameters.AddWithValue(p.ParameterName, p.Value);
            _table = cmd.TableName;
            _options = options;
            _loaded = cmd.CommandType != CommandType.TableDirect;
        }

        private void Load()
        {
            if (_loaded) return;
            _loaded = true;
            using (var c = _cmd.Build())
            using (var r = c.ExecuteReader()) Fill(r, true);
        }

        public override bool Read() { Load(); bool ok = base.Read(); Remember(); return ok; }
        public bool ReadFirst() { Load(); Pos = 0; Remember(); return Pos < Data.Rows.Count; }
        public override bool HasRows { get { Load(); return base.HasRows; } }

        private void Remember()
        {
            _original = null;
            if (Pos >= 0 && Pos < Data.Rows.Count) { _original = Data.NewRow(); _original.ItemArray = Data.Rows[Pos].ItemArray; }
        }

        public void SetValue(int ordinal, object value)
        {
            if ((_options & ResultSetOptions.Updatable) == 0) throw new InvalidOperationException("The result set is not updatable.");
            Data.Rows[Pos][ordinal] = value ?? DBNull.Value;
        }

        public SqlCeUpdatableRecord CreateRecord() { return new SqlCeUpdatableRecord(this); }

        /// <summary>Writes the current row back, found by its primary key (or by all its old values).</summary>
        public void Update()
        {
            if ((_options & ResultSetOptions.Updatable) == 0 || _original == null) throw new InvalidOperationException("No current row to update.");
            List<string> keys = KeyColumns();
            var sql = new StringBuilder("UPDATE [" + _table + "] SET ");
            var cmd = new SqliteCommand { Connection = _cmd.Connection.Inner };
            for (int i = 0; i < FieldCount; i++)
            {
                if (i > 0) sql.Append(", ");
                sql.Append('[').Append(GetName(i)).Append("] = @v").Append(i);
                cmd.Parameters.Add(new SqliteParameter("@v" + i, Data.Rows[Pos][i]));
            }
            sql.Append(" WHERE ");
            bool first = true;
            for (int i = 0; i < FieldCount; i++)
            {
                if (keys.Count > 0 && !keys.Contains(GetName(i))) continue;
                if (!first) sql.Append(" AND ");
                first = false;
                sql.Append('[').Append(GetName(i)).Append("] IS @k").Append(i);
                cmd.Parameters.Add(new SqliteParameter("@k" + i, _original[i]));
            }
            cmd.CommandText = sql.ToString();
            using (cmd) cmd.ExecuteNonQuery();
            Remember();
        }

        /// <summary>Adds the record's values as a new row of the table; columns never set are left to their defaults.</summary>
        public void Insert(SqlCeUpdatableRecord record)
        {
            var names = new List<string>(); var cmd = new SqliteCommand { Connection = _cmd.Connection.Inner };
            for (int i = 0; i < record.Values.Length; i++)
            {
                if (!record.IsSet[i]) continue;
                names.Add("[" + GetName(i) + "]");
                cmd.Parameters.Add(new SqliteParameter("@p" + i, record.Values[i] ?? DBNull.Value));
            }
            var pars = new List<string>();
            foreach (SqliteParameter p in cmd.Parameters) pars.Add(p.ParameterName);
            cmd.CommandText = names.Count == 0 ? "INSERT INTO [" + _table + "] DEFAULT VALUES"
                : "INSERT INTO [" + _table + "] (" + string.Join(", ", names) + ") VALUES (" + string.Join(", ", pars) + ")";
            using (cmd) cmd.ExecuteNonQuery();
        }

        private List<string> KeyColumns()
        {
            var keys = new List<string>();
            using (var c = new SqliteCommand("PRAGMA table_info([" + _table + "])", _cmd.Connection.Inner))
            using (var r = c.ExecuteReader())
                while (r.Read()) if (Convert.ToInt32(r["pk"]) > 0) keys.Add(r["name"].ToString());
            return keys;
        }
    }

    /// <summary>Values for a new row of a result set's table.</summary>
    public class SqlCeUpdatableRecord
    {
        private readonly SqlCeResultSet _rs;
        internal readonly object[] Values;
        internal readonly bool[] IsSet;

        internal SqlCeUpdatableRecord(SqlCeResultSet rs)
        {
            _rs = rs; Values = new object[rs.FieldCount]; IsSet = new bool[rs.FieldCount];
        }

        public int GetOrdinal(string name) { return _rs.GetOrdinal(name); }
        public void SetValue(int ordinal, object value) { Values[ordinal] = value; IsSet[ordinal] = true; }
        public object GetValue(int ordinal) { return Values[ordinal] ?? DBNull.Value; }
        public object this[int ordinal] { get { return GetValue(ordinal); } set { SetValue(ordinal, value); } }
        public object this[string name] { get { return GetValue(GetOrdinal(name)); } set { SetValue(GetOrdinal(name), value); } }
    }
}
