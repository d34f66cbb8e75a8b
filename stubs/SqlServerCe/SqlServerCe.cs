// Stand-in for System.Data.SqlServerCe (Microsoft SQL Server Compact 4.0), which cannot be had on Linux.
// Every call is handed on to SQLite through Mono's Mono.Data.Sqlite: the .SDF file named in the
// connection string is an SQLite file at the same place. Only the members FIMAN calls are here; the
// few T-SQL forms SQLite cannot read are rewritten in SqlCeDialect, and names are matched regardless
// of case, umlauts included, as SQL Server Compact matches them.
using System.Collections;
using System.Collections.Generic;
using System.Data.Common;
using System.Globalization;
using System.IO;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    /// <summary>Connection strings and T-SQL as SQL Server Compact takes them, turned into SQLite's.</summary>
    internal static class SqlCeDialect
    {
        /// <summary>The file of "Data Source = x;..." (also "DataSource"), with the separators of this system.</summary>
        internal static string DataSource(string connectionString)
        {
            foreach (string part in (connectionString ?? "").Split(';'))
            {
                int eq = part.IndexOf('=');
                if (eq > 0 && part.Substring(0, eq).Replace(" ", "").Equals("DataSource", StringComparison.OrdinalIgnoreCase))
                {
                    string path = part.Substring(eq + 1).Trim().Trim('"', '\'');
                    return Path.DirectorySeparatorChar == '/' ? path.Replace('\\', '/') : path;
                }
            }
            return "";
        }

        internal static string SqliteConnectionString(string connectionString)
        {
            var b = new SqliteConnectionStringBuilder();
            b.DataSource = DataSource(connectionString);
            b.FailIfMissing = true;
            // FIMAN uses no System.Transactions; Mono's WCF leaves one open on the thread that opens a
            // ServiceHost, and a connection enlisted in it would hold its lock on the file after Close.
            b.Enlist = false;
            // As in SQL Server Compact, a reader left open does not lock out writers on other connections.
            return b.ConnectionString + ";Journal Mode=WAL";
        }

        static readonly Regex Identity = new Regex(@"\bINT\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)(\s+PRIMARY\s+KEY)?", RegexOptions.IgnoreCase);
        static readonly Regex Top = new Regex(@"^(\s*SELECT\s+)TOP\s*\(?\s*(\d+)\s*\)?\s", RegexOptions.IgnoreCase);
        static readonly Regex IsNull = new Regex(@"\bISNULL\s*\(", RegexOptions.IgnoreCase);
        static readonly Regex Concat = new Regex(@"\)\s*\+\s*(?=(COALESCE|IFNULL)\s*\()", RegexOptions.IgnoreCase);
        static readonly Regex NoOp = new Regex(@"^\s*(ALTER\s+TABLE\s+\S+\s+ALTER\s+COLUMN\b|DBCC\s+SHRINKFILE\b)", RegexOptions.IgnoreCase);
        static readonly Regex TableDdl = new Regex(@"^\s*(CREATE|ALTER)\s+TABLE\b", RegexOptions.IgnoreCase);
        static readonly Regex TextType = new Regex(@"\b(N?VARCHAR|N?CHAR|NTEXT)\b(\s*\(\s*(\d+|MAX)\s*\))?", RegexOptions.IgnoreCase);

        /// <summary>The SQLite text of a T-SQL statement; null where SQLite has nothing to do (ALTER COLUMN,
        /// DBCC SHRINKFILE). ISNULL(a, b) is IFNULL, and "+" between such calls joins text. Text columns
        /// compare without regard to trailing blanks, as SQL Server Compact compares them ('1200' = '1200  ').</summary>
        internal static string Rewrite(string sql)
        {
            if (sql == null || NoOp.IsMatch(sql)) return null;
            if (TableDdl.IsMatch(sql)) sql = TextType.Replace(sql, "$0 COLLATE RTRIM");
            sql = Identity.Replace(sql, "INTEGER PRIMARY KEY AUTOINCREMENT");
            sql = Regex.Replace(sql, @"@@IDENTITY|SCOPE_IDENTITY\s*\(\s*\)", "last_insert_rowid()", RegexOptions.IgnoreCase);
            sql = IsNull.Replace(sql, "IFNULL(");
            sql = Concat.Replace(sql, ") || ");
            Match top = Top.Match(sql);
            if (top.Success)
                sql = top.Groups[1].Value + sql.Substring(top.Length).TrimEnd().TrimEnd(';') + " LIMIT " + top.Groups[2].Value;
            return FoldNames(sql);
        }

        /// <summary>SQL Server Compact compares names without regard to case, umlauts included; SQLite
        /// folds only A-Z. So the letters beyond ASCII in names (plain, [bracketed], "quoted") are made
        /// capitals, at CREATE as at every use; text in '...' and @parameter names stay as they are.</summary>
        internal static string FoldNames(string sql)
        {
            var sb = new System.Text.StringBuilder(sql.Length);
            for (int i = 0; i < sql.Length; i++)
            {
                int end = i;
                if (sql[i] == '\'') { end = sql.IndexOf('\'', i + 1); if (end < 0) end = sql.Length - 1; }
                else if (sql[i] == '@') while (end + 1 < sql.Length && (char.IsLetterOrDigit(sql[end + 1]) || sql[end + 1] == '_')) end++;
                else { sb.Append(sql[i] > 127 ? char.ToUpperInvariant(sql[i]) : sql[i]); continue; }
                sb.Append(sql, i, end - i + 1);
                i = end;
            }
            return sb.ToString();
        }
    }

    public sealed class SqlCeConnection : DbConnection
    {
        string _connectionString = "";
        internal SqliteConnection Inner;

        public SqlCeConnection() { }
        public SqlCeConnection(string connectionString) { _connectionString = connectionString; }

        public override string ConnectionString { get { return _connectionString; } set { _connectionString = value ?? ""; } }
        public override string Database { get { return SqlCeDialect.DataSource(_connectionString); } }
        public override string DataSource { get { return SqlCeDialect.DataSource(_connectionString); } }
        public override string ServerVersion { get { return "4.0"; } }
        public override ConnectionState State { get { return Inner == null ? ConnectionState.Closed : Inner.State; } }

        public override void Open()
        {
            if (State == ConnectionState.Open) throw new InvalidOperationException("The connection is already open.");
            Inner = new SqliteConnection(SqlCeDialect.SqliteConnectionString(_connectionString));
            Inner.Open();
        }

        public override void Close()
        {
            if (Inner != null) { Inner.Dispose(); Inner = null; }
        }

        public override void ChangeDatabase(string databaseName) { throw new NotSupportedException(); }

        public new SqlCeTransaction BeginTransaction() { return (SqlCeTransaction)BeginDbTransaction(IsolationLevel.Unspecified); }
        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel)
        {
            return new SqlCeTransaction(this, Inner.BeginTransaction());
        }

        public new SqlCeCommand CreateCommand() { return new SqlCeCommand(null, this); }
        protected override DbCommand CreateDbCommand() { return CreateCommand(); }

        /// <summary>"Tables" lists the user tables in TABLE_NAME, as SQL Server Compact does.</summary>
        public override DataTable GetSchema(string collectionName)
        {
            if (!string.Equals(collectionName, "Tables", StringComparison.OrdinalIgnoreCase)) return Inner.GetSchema(collectionName);
            var table = new DataTable("Tables");
            table.Columns.Add("TABLE_CATALOG"); table.Columns.Add("TABLE_SCHEMA");
            table.Columns.Add("TABLE_NAME"); table.Columns.Add("TABLE_TYPE");
            using (var cmd = Inner.CreateCommand())
            {
                cmd.CommandText = "SELECT name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite\\_%' ESCAPE '\\' ORDER BY name";
                using (var r = cmd.ExecuteReader())
                    while (r.Read()) table.Rows.Add(null, null, r.GetString(0), "TABLE");
            }
            return table;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Close();
            base.Dispose(disposing);
        }
    }

    public sealed class SqlCeTransaction : DbTransaction
    {
        readonly SqlCeConnection _connection;
        internal readonly SqliteTransaction Inner;

        internal SqlCeTransaction(SqlCeConnection connection, SqliteTransaction inner) { _connection = connection; Inner = inner; }

        public new SqlCeConnection Connection { get { return _connection; } }
        protected override DbConnection DbConnection { get { return _connection; } }
        public override IsolationLevel IsolationLevel { get { return Inner.IsolationLevel; } }
        public override void Commit() { Inner.Commit(); }
        public override void Rollback() { Inner.Rollback(); }
    }

    public sealed class SqlCeParameter : DbParameter
    {
        DbType? _dbType;
        string _name = "";

        public SqlCeParameter() { }
        public SqlCeParameter(string parameterName, object value) { _name = parameterName; Value = value; }

        public override DbType DbType { get { return _dbType ?? DbType.Object; } set { _dbType = value; } }
        public override void ResetDbType() { _dbType = null; }
        public override ParameterDirection Direction { get; set; } = ParameterDirection.Input;
        public override bool IsNullable { get; set; }
        public override string ParameterName { get { return _name; } set { _name = value ?? ""; } }
        public override int Size { get; set; }
        public override string SourceColumn { get; set; } = "";
        public override bool SourceColumnNullMapping { get; set; }
        public override DataRowVersion SourceVersion { get; set; } = DataRowVersion.Current;
        public override object Value { get; set; }

        /// <summary>The SQLite parameter for p. Decimals go as doubles: SQLite keeps no decimals, and
        /// Mono would bind them as text in the culture of the thread.</summary>
        internal static SqliteParameter ToSqlite(DbParameter p)
        {
            string name = p.ParameterName ?? "";
            if (name.Length > 0 && name[0] != '@' && name[0] != ':' && name[0] != '$') name = "@" + name;
            var s = new SqliteParameter(name);
            object value = p.Value;
            bool typed = !(p is SqlCeParameter) || ((SqlCeParameter)p)._dbType.HasValue;
            if (value is decimal || (typed && value != null && !(value is DBNull) && (p.DbType == DbType.Decimal || p.DbType == DbType.VarNumeric)))
            {
                s.DbType = DbType.Double;
                s.Value = Convert.ToDouble(value, CultureInfo.InvariantCulture);
                return s;
            }
            if (typed) s.DbType = p.DbType;
            s.Value = value ?? DBNull.Value;
            return s;
        }
    }

    public sealed class SqlCeParameterCollection : DbParameterCollection
    {
        readonly List<DbParameter> _items = new List<DbParameter>();
        internal List<DbParameter> Items { get { return _items; } }

        public SqlCeParameter Add(SqlCeParameter value) { _items.Add(value); return value; }
        public override int Add(object value) { _items.Add((DbParameter)value); return _items.Count - 1; }
        public override void AddRange(Array values) { foreach (object v in values) Add(v); }
        public override void Clear() { _items.Clear(); }
        public override bool Contains(object value) { return _items.Contains((DbParameter)value); }
        public override bool Contains(string value) { return IndexOf(value) >= 0; }
        public override void CopyTo(Array array, int index) { ((ICollection)_items).CopyTo(array, index); }
        public override int Count { get { return _items.Count; } }
        public override IEnumerator GetEnumerator() { return _items.GetEnumerator(); }
        protected override DbParameter GetParameter(int index) { return _items[index]; }
        protected override DbParameter GetParameter(string parameterName) { return _items[IndexOf(parameterName)]; }
        public override int IndexOf(object value) { return _items.IndexOf((DbParameter)value); }
        public override int IndexOf(string parameterName)
        {
            return _items.FindIndex(p => string.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase));
        }
        public override void Insert(int index, object value) { _items.Insert(index, (DbParameter)value); }
        public override void Remove(object value) { _items.Remove((DbParameter)value); }
        public override void RemoveAt(int index) { _items.RemoveAt(index); }
        public override void RemoveAt(string parameterName) { _items.RemoveAt(IndexOf(parameterName)); }
        protected override void SetParameter(int index, DbParameter value) { _items[index] = value; }
        protected override void SetParameter(string parameterName, DbParameter value) { _items[IndexOf(parameterName)] = value; }
        public override object SyncRoot { get { return ((ICollection)_items).SyncRoot; } }
        public override bool IsFixedSize { get { return false; } }
        public override bool IsReadOnly { get { return false; } }
        public override bool IsSynchronized { get { return false; } }
    }

    public sealed class SqlCeCommand : DbCommand
    {
        readonly SqlCeParameterCollection _parameters = new SqlCeParameterCollection();

        public SqlCeCommand() { }
        public SqlCeCommand(string commandText) { CommandText = commandText; }
        public SqlCeCommand(string commandText, SqlCeConnection connection) { CommandText = commandText; Connection = connection; }

        public override string CommandText { get; set; } = "";
        public override int CommandTimeout { get; set; }
        public override CommandType CommandType { get; set; } = CommandType.Text;
        public override bool DesignTimeVisible { get; set; }
        public override UpdateRowSource UpdatedRowSource { get; set; }
        public new SqlCeConnection Connection { get; set; }
        protected override DbConnection DbConnection { get { return Connection; } set { Connection = (SqlCeConnection)value; } }
        public new SqlCeTransaction Transaction { get; set; }
        protected override DbTransaction DbTransaction { get { return Transaction; } set { Transaction = (SqlCeTransaction)value; } }
        public new SqlCeParameterCollection Parameters { get { return _parameters; } }
        protected override DbParameterCollection DbParameterCollection { get { return _parameters; } }

        public override void Cancel() { }
        public override void Prepare() { }
        public new SqlCeParameter CreateParameter() { return new SqlCeParameter(); }
        protected override DbParameter CreateDbParameter() { return CreateParameter(); }

        /// <summary>The SQLite command of this one, or null where the statement is nothing to SQLite.</summary>
        SqliteCommand Inner()
        {
            if (Connection == null || Connection.State != ConnectionState.Open)
                throw new InvalidOperationException("The command needs an open and available connection.");
            string sql = SqlCeDialect.Rewrite(CommandText);
            if (sql == null) return null;
            SqliteCommand cmd = Connection.Inner.CreateCommand();
            cmd.CommandText = sql;
            if (Transaction != null) cmd.Transaction = Transaction.Inner;
            foreach (DbParameter p in _parameters.Items) cmd.Parameters.Add(SqlCeParameter.ToSqlite(p));
            return cmd;
        }

        public override int ExecuteNonQuery()
        {
            using (SqliteCommand cmd = Inner())
                return cmd == null ? 0 : cmd.ExecuteNonQuery();
        }

        public override object ExecuteScalar()
        {
            using (DbDataReader r = ExecuteReader())
                return r.Read() ? r.GetValue(0) : null;
        }

        public new SqlCeDataReader ExecuteReader() { return ExecuteReader(CommandBehavior.Default); }
        public new SqlCeDataReader ExecuteReader(CommandBehavior behavior) { return (SqlCeDataReader)ExecuteDbDataReader(behavior); }
        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior)
        {
            SqliteCommand cmd = Inner() ?? Connection.Inner.CreateCommand();
            if (cmd.CommandText.Length == 0) cmd.CommandText = "SELECT 1 WHERE 0";
            return new SqlCeDataReader(cmd, cmd.ExecuteReader(behavior), (behavior & CommandBehavior.CloseConnection) != 0 ? Connection : null);
        }
    }

    /// <summary>Reads SQLite rows with the types SQL Server Compact gives: INT/INTEGER columns and
    /// untyped whole numbers (COUNT, MAX, @@IDENTITY) come back as Int32.</summary>
    public sealed class SqlCeDataReader : DbDataReader
    {
        readonly SqliteCommand _command;
        readonly SqliteDataReader _inner;
        readonly SqlCeConnection _closeWith;

        internal SqlCeDataReader(SqliteCommand command, SqliteDataReader inner, SqlCeConnection closeWith)
        {
            _command = command; _inner = inner; _closeWith = closeWith;
        }

        bool IsInt32(int i)
        {
            string declared = _inner.GetDataTypeName(i) ?? "";
            return declared.Length == 0 || declared.Equals("INTEGER", StringComparison.OrdinalIgnoreCase);
        }

        public override object GetValue(int i)
        {
            object v = _inner.GetValue(i);
            if (v is long && IsInt32(i) && (long)v >= int.MinValue && (long)v <= int.MaxValue) return (int)(long)v;
            return v;
        }

        public override Type GetFieldType(int i)
        {
            Type t = _inner.GetFieldType(i);
            return t == typeof(long) && IsInt32(i) ? typeof(int) : t;
        }

        public override DataTable GetSchemaTable()
        {
            DataTable schema = _inner.GetSchemaTable();
            if (schema != null)
                foreach (DataRow row in schema.Rows)
                    if ((Type)row[SchemaTableColumn.DataType] == typeof(long) && string.Equals(row["DataTypeName"] as string, "INTEGER", StringComparison.OrdinalIgnoreCase))
                        row[SchemaTableColumn.DataType] = typeof(int);
            return schema;
        }

        public override object this[int ordinal] { get { return GetValue(ordinal); } }
        public override object this[string name] { get { return GetValue(GetOrdinal(name)); } }
        public override int GetOrdinal(string name)
        {
            for (int i = 0; i < _inner.FieldCount; i++)
                if (string.Equals(_inner.GetName(i), name, StringComparison.OrdinalIgnoreCase)) return i;
            throw new IndexOutOfRangeException(name);
        }

        public override int Depth { get { return 0; } }
        public override int FieldCount { get { return _inner.FieldCount; } }
        public override bool HasRows { get { return _inner.HasRows; } }
        public override bool IsClosed { get { return _inner.IsClosed; } }
        public override int RecordsAffected { get { return _inner.RecordsAffected; } }
        public override bool Read() { return _inner.Read(); }
        public override bool NextResult() { return _inner.NextResult(); }
        public override string GetName(int i) { return _inner.GetName(i); }
        public override string GetDataTypeName(int i) { return _inner.GetDataTypeName(i); }
        public override bool IsDBNull(int i) { return _inner.IsDBNull(i); }
        public override int GetValues(object[] values)
        {
            int n = Math.Min(values.Length, FieldCount);
            for (int i = 0; i < n; i++) values[i] = GetValue(i);
            return n;
        }
        public override bool GetBoolean(int i) { return Convert.ToBoolean(GetValue(i)); }
        public override byte GetByte(int i) { return Convert.ToByte(GetValue(i)); }
        public override char GetChar(int i) { return Convert.ToChar(GetValue(i)); }
        public override DateTime GetDateTime(int i) { return Convert.ToDateTime(GetValue(i)); }
        public override decimal GetDecimal(int i) { return Convert.ToDecimal(GetValue(i)); }
        public override double GetDouble(int i) { return Convert.ToDouble(GetValue(i)); }
        public override float GetFloat(int i) { return Convert.ToSingle(GetValue(i)); }
        public override Guid GetGuid(int i) { return _inner.GetGuid(i); }
        public override short GetInt16(int i) { return Convert.ToInt16(GetValue(i)); }
        public override int GetInt32(int i) { return Convert.ToInt32(GetValue(i)); }
        public override long GetInt64(int i) { return Convert.ToInt64(GetValue(i)); }
        public override string GetString(int i) { return Convert.ToString(GetValue(i)); }
        public override long GetBytes(int i, long fieldOffset, byte[] buffer, int bufferOffset, int length) { return _inner.GetBytes(i, fieldOffset, buffer, bufferOffset, length); }
        public override long GetChars(int i, long fieldOffset, char[] buffer, int bufferOffset, int length) { return _inner.GetChars(i, fieldOffset, buffer, bufferOffset, length); }
        public override IEnumerator GetEnumerator() { return new DbEnumerator(this); }

        public override void Close()
        {
            _inner.Close();
            _command.Dispose();
            if (_closeWith != null) _closeWith.Close();
        }
    }

    public sealed class SqlCeDataAdapter : DbDataAdapter
    {
        static readonly object UpdatingKey = new object();
        static readonly object UpdatedKey = new object();

        public SqlCeDataAdapter() { }
        public SqlCeDataAdapter(SqlCeCommand selectCommand) { SelectCommand = selectCommand; }
        public SqlCeDataAdapter(string selectCommandText, string connectionString)
        {
            SelectCommand = new SqlCeCommand(selectCommandText, new SqlCeConnection(connectionString));
        }

        public event EventHandler<RowUpdatingEventArgs> RowUpdating
        {
            add { Events.AddHandler(UpdatingKey, value); }
            remove { Events.RemoveHandler(UpdatingKey, value); }
        }
        public event EventHandler<RowUpdatedEventArgs> RowUpdated
        {
            add { Events.AddHandler(UpdatedKey, value); }
            remove { Events.RemoveHandler(UpdatedKey, value); }
        }
        protected override void OnRowUpdating(RowUpdatingEventArgs value)
        {
            (Events[UpdatingKey] as EventHandler<RowUpdatingEventArgs>)?.Invoke(this, value);
        }
        protected override void OnRowUpdated(RowUpdatedEventArgs value)
        {
            (Events[UpdatedKey] as EventHandler<RowUpdatedEventArgs>)?.Invoke(this, value);
        }
    }

    public sealed class SqlCeCommandBuilder : DbCommandBuilder
    {
        public SqlCeCommandBuilder() { QuotePrefix = "["; QuoteSuffix = "]"; }
        public SqlCeCommandBuilder(SqlCeDataAdapter adapter) : this() { DataAdapter = adapter; }

        protected override void ApplyParameterInfo(DbParameter parameter, DataRow row, StatementType statementType, bool whereClause)
        {
            parameter.DbType = (DbType)row[SchemaTableColumn.ProviderType];
        }
        protected override string GetParameterName(int parameterOrdinal) { return "@p" + parameterOrdinal.ToString(CultureInfo.InvariantCulture); }
        protected override string GetParameterName(string parameterName) { return "@" + parameterName; }
        protected override string GetParameterPlaceholder(int parameterOrdinal) { return GetParameterName(parameterOrdinal); }
        protected override void SetRowUpdatingHandler(DbDataAdapter adapter)
        {
            var ce = (SqlCeDataAdapter)adapter;
            if (adapter == DataAdapter) ce.RowUpdating -= Updating; else ce.RowUpdating += Updating;
        }
        void Updating(object sender, RowUpdatingEventArgs e) { RowUpdatingHandler(e); }
    }

    public sealed class SqlCeEngine : IDisposable
    {
        public SqlCeEngine() { }
        public SqlCeEngine(string connectionString) { LocalConnectionString = connectionString; }

        public string LocalConnectionString { get; set; }

        /// <summary>Creates the empty database file; an existing file is an error, as with SQL Server Compact.</summary>
        public void CreateDatabase()
        {
            string path = SqlCeDialect.DataSource(LocalConnectionString);
            if (File.Exists(path)) throw new IOException("The database file already exists: " + path);
            SqliteConnection.CreateFile(path);
        }

        /// <summary>Gives the free pages of the database file back, as SQL Server Compact's Shrink does.</summary>
        public void Shrink()
        {
            using (SqliteConnection connection = new SqliteConnection(SqlCeDialect.SqliteConnectionString(LocalConnectionString)))
            using (SqliteCommand command = new SqliteCommand("VACUUM", connection))
            {
                connection.Open();
                command.ExecuteNonQuery();
            }
        }

        public void Dispose() { }
    }
}
