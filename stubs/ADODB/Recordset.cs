// Stand-in for ADODB.Recordset: Open reads all rows into memory (so RecordCount is the true count),
// field changes and AddNew rows are written back by Update to the table named in the FROM clause.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.VisualBasic.CompilerServices;

namespace ADODB
{
    public class Recordset
    {
        internal DataTable Table;
        internal readonly List<string> Names = new List<string>();
        internal readonly List<int> Sizes = new List<int>();
        internal readonly List<string> SqlTypes = new List<string>();
        internal readonly List<byte> Precisions = new List<byte>();
        internal readonly List<byte> Scales = new List<byte>();
        internal readonly HashSet<int> Changed = new HashSet<int>();
        Connection connection;
        string baseTable;
        int position;
        Fields fields;

        public CursorLocationEnum CursorLocation { get; set; }

        public int State
        {
            get { return Table != null ? (int)ObjectStateEnum.adStateOpen : (int)ObjectStateEnum.adStateClosed; }
        }

        public void Open(object Source, object ActiveConnection = null, CursorTypeEnum CursorType = (CursorTypeEnum)(-1), LockTypeEnum LockType = (LockTypeEnum)(-1), int Options = -1)
        {
            if (Table != null) throw new InvalidOperationException("Operation is not allowed when the object is open.");
            var command = Source as Command;
            if (command != null)
            {
                if (ActiveConnection != null) command.ActiveConnection = (Connection)ActiveConnection;
                Load(command.ToSqlCommand(), command.CommandText, command.ActiveConnection);
            }
            else
            {
                // As in ADO, a recordset that was open before keeps its connection after Close.
                var conn = ActiveConnection as Connection ?? connection;
                if (conn == null) throw new InvalidOperationException("The connection cannot be used to perform this operation. It is either closed or invalid in this context.");
                Load(conn.Query((string)Source), (string)Source, conn);
            }
        }

        // Runs the command and keeps the first result that has columns; with none the recordset stays closed
        // and the count of rows the statement changed is given back.
        internal int Load(DbCommand command, string sql, Connection conn)
        {
            int affected = Connection.Run(() => Read(command));
            if (Table == null) return affected;
            connection = conn;
            baseTable = FromTable(sql);
            position = 0;
            fields = new Fields(this);
            return affected;
        }

        int Read(DbCommand command)
        {
            Names.Clear(); Sizes.Clear(); SqlTypes.Clear(); Precisions.Clear(); Scales.Clear();
            using (command)
            using (var reader = command.ExecuteReader())
            {
                while (reader.FieldCount == 0)
                    if (!reader.NextResult()) return reader.RecordsAffected;
                var table = new DataTable();
                var schema = reader.GetSchemaTable();
                for (int i = 0; i < reader.FieldCount; i++)
                {
                    // A join can repeat a name; the DataTable gets a unique one, the Field keeps the name read.
                    string name = reader.GetName(i);
                    Names.Add(name);
                    table.Columns.Add(new DataColumn(table.Columns.Contains(name) || name == "" ? name + "_" + i : name, reader.GetFieldType(i)));
                    SqlTypes.Add(reader.GetDataTypeName(i).ToLowerInvariant());
                    DataRow s = schema.Rows[i];
                    Sizes.Add(s["ColumnSize"] is DBNull ? 0 : Convert.ToInt32(s["ColumnSize"]));
                    Precisions.Add(s["NumericPrecision"] is DBNull ? (byte)0 : Convert.ToByte(s["NumericPrecision"]));
                    Scales.Add(s["NumericScale"] is DBNull ? (byte)0 : Convert.ToByte(s["NumericScale"]));
                }
                var values = new object[reader.FieldCount];
                while (reader.Read())
                {
                    reader.GetValues(values);
                    table.Rows.Add(values);
                }
                table.AcceptChanges();
                Table = table;
            }
            return 0;
        }

        // The first table named after a FROM that is not inside parentheses or quotes.
        static string FromTable(string sql)
        {
            int depth = 0;
            bool quoted = false;
            for (int i = 0; i < sql.Length; i++)
            {
                char c = sql[i];
                if (c == '\'') quoted = !quoted;
                if (quoted) continue;
                if (c == '(') depth++;
                else if (c == ')') depth--;
                else if (depth == 0 && (i == 0 || !IsWordChar(sql[i - 1])) && string.Compare(sql, i, "from", 0, 4, StringComparison.OrdinalIgnoreCase) == 0
                         && i + 4 < sql.Length && char.IsWhiteSpace(sql[i + 4]))
                {
                    var m = Regex.Match(sql.Substring(i + 4), @"^\s*((\[[^\]]+\]|[\w#]+)(\.(\[[^\]]+\]|[\w#]+))*)");
                    return m.Success ? m.Groups[1].Value : null;
                }
            }
            return null;
        }

        static bool IsWordChar(char c) { return char.IsLetterOrDigit(c) || c == '_' || c == ']'; }

        internal DataRow Row
        {
            get
            {
                if (Table == null) throw new InvalidOperationException("Operation is not allowed when the object is closed.");
                if (position < 0 || position >= Table.Rows.Count) throw new InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.");
                return Table.Rows[position];
            }
        }

        public Fields Fields
        {
            get
            {
                if (Table == null) throw new InvalidOperationException("Operation is not allowed when the object is closed.");
                return fields;
            }
        }

        // rs("col"), rs(0) and rs!col give the Field, as ADO does; typed Object so that late-bound
        // callers can also use it as the value (Field converts through IConvertible).
        public object this[object Index]
        {
            get { return Fields[Index]; }
        }

        public bool EOF
        {
            get
            {
                if (Table == null) throw new InvalidOperationException("Operation is not allowed when the object is closed.");
                return position >= Table.Rows.Count;
            }
        }

        public int RecordCount
        {
            get
            {
                if (Table == null) throw new InvalidOperationException("Operation is not allowed when the object is closed.");
                return Table.Rows.Count;
            }
        }

        // adEditAdd for an AddNew row not yet written, adEditInProgress for a row with changed fields; with no current row, adEditNone.
        public EditModeEnum EditMode
        {
            get
            {
                if (EOF) return EditModeEnum.adEditNone;
                DataRow row = Row;
                if (row.RowState == DataRowState.Added) return EditModeEnum.adEditAdd;
                return Changed.Count > 0 ? EditModeEnum.adEditInProgress : EditModeEnum.adEditNone;
            }
        }

        // Drops the pending changes of the current row: an AddNew row goes, a changed row gets back the values it was read with.
        public void CancelUpdate()
        {
            DataRow row = Row;
            if (row.RowState == DataRowState.Added) { Table.Rows.Remove(row); position = Table.Rows.Count; }
            else row.RejectChanges();
            Changed.Clear();
        }

        public void MoveNext()
        {
            if (EOF) throw new InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.");
            Flush();
            position++;
        }

        public void MoveFirst()
        {
            Flush();
            position = 0;
        }

        public void AddNew()
        {
            Flush();
            Table.Rows.Add(Table.NewRow());
            position = Table.Rows.Count - 1;
        }

        // ADO writes pending changes of the current row before it moves off it.
        void Flush()
        {
            if (Table != null && position < Table.Rows.Count && (Changed.Count > 0 || Table.Rows[position].RowState == DataRowState.Added))
                Update();
        }

        // Writes the current row: an AddNew row is inserted with the fields that were set; a changed
        // row is updated with the changed fields, located by the values it was read with.
        public void Update()
        {
            DataRow row = Row;
            bool added = row.RowState == DataRowState.Added;
            if (!added && Changed.Count == 0) return;
            if (baseTable == null) throw new InvalidOperationException("Insufficient base table information for updating or refreshing.");
            using (var cmd = connection.CreateCommand(""))
            {
                var sql = new StringBuilder();
                int n = 0;
                var set = new List<int>(Changed);
                set.Sort();
                if (added)
                {
                    var names = new List<string>();
                    var marks = new List<string>();
                    foreach (int i in set)
                    {
                        names.Add(Quote(Names[i]));
                        marks.Add(Param(cmd, ref n, row[i]));
                    }
                    sql.Append("INSERT INTO ").Append(baseTable);
                    if (names.Count == 0) sql.Append(" DEFAULT VALUES");
                    else sql.Append(" (").Append(string.Join(", ", names)).Append(") VALUES (").Append(string.Join(", ", marks)).Append(")");
                }
                else
                {
                    var assigns = new List<string>();
                    foreach (int i in set)
                        assigns.Add(Quote(Names[i]) + " = " + Param(cmd, ref n, row[i]));
                    var where = new List<string>();
                    bool exact = false;
                    for (int i = 0; i < Table.Columns.Count; i++) exact |= Comparable(i, true);
                    for (int i = 0; i < Table.Columns.Count; i++)
                    {
                        if (!Comparable(i, exact)) continue;
                        object original = row[i, DataRowVersion.Original];
                        where.Add(original is DBNull ? Quote(Names[i]) + " IS NULL" : Quote(Names[i]) + " = " + Param(cmd, ref n, original));
                    }
                    sql.Append("UPDATE ").Append(baseTable).Append(" SET ").Append(string.Join(", ", assigns));
                    if (where.Count > 0) sql.Append(" WHERE ").Append(string.Join(" AND ", where));
                }
                cmd.CommandText = sql.ToString();
                if (Connection.Run(cmd.ExecuteNonQuery) == 0) throw new InvalidOperationException("Row cannot be located for updating. Some values may have been changed since it was last read.");
            }
            row.AcceptChanges();
            Changed.Clear();
        }

        // Exact-valued columns locate the row; dates, floating point and money/decimal (a value may be
        // stored with more places than the server sends back) only when the row has no such column;
        // long text and binary never.
        bool Comparable(int i, bool exactOnly)
        {
            switch (SqlTypes[i])
            {
                case "datetime": case "smalldatetime": case "date": case "datetime2": case "float": case "real":
                case "money": case "smallmoney": case "decimal": case "numeric":
                    return !exactOnly;
                case "text": case "ntext": case "image": case "varbinary": case "binary": case "timestamp":
                    return false;
            }
            return Sizes[i] <= 4000;
        }

        static string Quote(string name) { return "[" + name + "]"; }

        static string Param(SqlCommand cmd, ref int n, object value)
        {
            string name = "@p" + n++;
            cmd.Parameters.AddWithValue(name, value);
            return name;
        }

        public void Close()
        {
            if (Table == null) throw new InvalidOperationException("Operation is not allowed when the object is closed.");
            Table = null;
            fields = null;
            Changed.Clear();
            Names.Clear(); Sizes.Clear(); SqlTypes.Clear(); Precisions.Clear(); Scales.Clear();
        }

        // For report stand-ins (Crystal's SetDataSource): a copy of the rows read, as a DataTable.
        public DataTable ToDataTable()
        {
            if (Table == null) throw new InvalidOperationException("Operation is not allowed when the object is closed.");
            return Table.Copy();
        }
    }

    public class RecordsetClass : Recordset
    {
    }

    public class Fields : System.Collections.IEnumerable
    {
        readonly Recordset owner;
        readonly Field[] items;

        internal Fields(Recordset owner)
        {
            this.owner = owner;
            items = new Field[owner.Table.Columns.Count];
            for (int i = 0; i < items.Length; i++) items[i] = new Field(owner, i);
        }

        public int Count { get { return items.Length; } }

        public Field this[object Index]
        {
            get
            {
                var name = Index as string;
                if (name == null) return items[Convert.ToInt32(Index)];
                int i = owner.Names.FindIndex(n => string.Equals(n, name, StringComparison.OrdinalIgnoreCase));
                if (i < 0) throw new IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.");
                return items[i];
            }
        }

        public System.Collections.IEnumerator GetEnumerator() { return items.GetEnumerator(); }
    }

    public class Field : IConvertible
    {
        readonly Recordset owner;
        readonly int index;

        internal Field(Recordset owner, int index)
        {
            this.owner = owner;
            this.index = index;
        }

        public string Name { get { return owner.Names[index]; } }
        public int DefinedSize { get { return owner.Sizes[index]; } }
        public byte Precision { get { return owner.Precisions[index]; } }
        public byte NumericScale { get { return owner.Scales[index]; } }

        // ADO's type codes for the SQL Server types (only some of them have names in DataTypeEnum here).
        public DataTypeEnum Type
        {
            get
            {
                switch (owner.SqlTypes[index])
                {
                    case "int": return DataTypeEnum.adInteger;
                    case "smallint": return (DataTypeEnum)2;
                    case "tinyint": return (DataTypeEnum)17;
                    case "bigint": return (DataTypeEnum)20;
                    case "float": return DataTypeEnum.adDouble;
                    case "real": return (DataTypeEnum)4;
                    case "money": case "smallmoney": return (DataTypeEnum)6;
                    case "decimal": case "numeric": return (DataTypeEnum)131;
                    case "bit": return DataTypeEnum.adBoolean;
                    case "datetime": case "smalldatetime": return (DataTypeEnum)135;
                    case "char": return (DataTypeEnum)129;
                    case "varchar": return DataTypeEnum.adVarChar;
                    case "text": return (DataTypeEnum)201;
                    case "nchar": return (DataTypeEnum)130;
                    case "ntext": return (DataTypeEnum)203;
                    case "uniqueidentifier": return (DataTypeEnum)72;
                    case "binary": case "varbinary": case "image": return (DataTypeEnum)204;
                    default: return DataTypeEnum.adVarWChar;
                }
            }
        }

        public object Value
        {
            get { return owner.Row[index]; }
            set
            {
                DataRow row = owner.Row;
                row[index] = value ?? DBNull.Value;
                owner.Changed.Add(index);
            }
        }

        object V { get { return Value; } }

        public override string ToString() { return Convert.ToString(V); }

        // Late-bound arithmetic and comparison on a Field (rs!CostPrice + x, rs!CostPrice > 0) work on its Value.
        public static object operator +(Field a, object b) { return Operators.AddObject(a.V, b); }
        public static object operator +(object a, Field b) { return Operators.AddObject(a, b.V); }
        public static object operator -(Field a, object b) { return Operators.SubtractObject(a.V, b); }
        public static object operator -(object a, Field b) { return Operators.SubtractObject(a, b.V); }
        public static object operator *(Field a, object b) { return Operators.MultiplyObject(a.V, b); }
        public static object operator *(object a, Field b) { return Operators.MultiplyObject(a, b.V); }
        public static object operator /(Field a, object b) { return Operators.DivideObject(a.V, b); }
        public static object operator /(object a, Field b) { return Operators.DivideObject(a, b.V); }
        public static object operator >(Field a, object b) { return Operators.CompareObjectGreater(a.V, b, false); }
        public static object operator <(Field a, object b) { return Operators.CompareObjectLess(a.V, b, false); }
        public static object operator >(object a, Field b) { return Operators.CompareObjectGreater(a, b.V, false); }
        public static object operator <(object a, Field b) { return Operators.CompareObjectLess(a, b.V, false); }

        public TypeCode GetTypeCode() { return Convert.GetTypeCode(V); }
        public bool ToBoolean(IFormatProvider provider) { return Convert.ToBoolean(V, provider); }
        public byte ToByte(IFormatProvider provider) { return Convert.ToByte(V, provider); }
        public char ToChar(IFormatProvider provider) { return Convert.ToChar(V, provider); }
        public DateTime ToDateTime(IFormatProvider provider) { return Convert.ToDateTime(V, provider); }
        public decimal ToDecimal(IFormatProvider provider) { return Convert.ToDecimal(V, provider); }
        public double ToDouble(IFormatProvider provider) { return Convert.ToDouble(V, provider); }
        public short ToInt16(IFormatProvider provider) { return Convert.ToInt16(V, provider); }
        public int ToInt32(IFormatProvider provider) { return Convert.ToInt32(V, provider); }
        public long ToInt64(IFormatProvider provider) { return Convert.ToInt64(V, provider); }
        public sbyte ToSByte(IFormatProvider provider) { return Convert.ToSByte(V, provider); }
        public float ToSingle(IFormatProvider provider) { return Convert.ToSingle(V, provider); }
        public string ToString(IFormatProvider provider) { return Convert.ToString(V, provider); }
        public object ToType(Type conversionType, IFormatProvider provider) { return Convert.ChangeType(V, conversionType, provider); }
        public ushort ToUInt16(IFormatProvider provider) { return Convert.ToUInt16(V, provider); }
        public uint ToUInt32(IFormatProvider provider) { return Convert.ToUInt32(V, provider); }
        public ulong ToUInt64(IFormatProvider provider) { return Convert.ToUInt64(V, provider); }
    }
}
