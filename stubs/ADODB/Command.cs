// Stand-in for ADODB.Command, Parameter and Parameters: the ODBC '?' placeholders of CommandText are
// bound in order to SqlClient parameters (@p0, @p1, ...).
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Text;

namespace ADODB
{
    public class Command
    {
        public Connection ActiveConnection { get; set; }
        public string CommandText { get; set; } = "";
        public CommandTypeEnum CommandType { get; set; } = CommandTypeEnum.adCmdText;
        public Parameters Parameters { get; } = new Parameters();

        public Parameter CreateParameter(string Name = "", DataTypeEnum Type = 0, ParameterDirectionEnum Direction = ParameterDirectionEnum.adParamInput, int Size = 0, object Value = null)
        {
            return new Parameter { Name = Name, Type = Type, Direction = Direction, Size = Size, Value = Value };
        }

        public Recordset Execute()
        {
            var rs = new Recordset();
            rs.Load(ToSqlCommand(), CommandText, ActiveConnection);
            return rs;
        }

        internal SqlCommand ToSqlCommand()
        {
            if (ActiveConnection == null) throw new InvalidOperationException("The connection cannot be used to perform this operation. It is either closed or invalid in this context.");
            var text = new StringBuilder();
            int n = 0;
            bool quoted = false;
            foreach (char c in CommandText)
            {
                if (c == '\'') quoted = !quoted;
                if (c == '?' && !quoted) text.Append("@p").Append(n++);
                else text.Append(c);
            }
            var cmd = ActiveConnection.CreateCommand(text.ToString());
            for (int i = 0; i < Parameters.Items.Count; i++)
            {
                var p = Parameters.Items[i];
                var sp = cmd.Parameters.AddWithValue("@p" + i, p.Value ?? DBNull.Value);
                if (p.Size > 0 && p.Value is string) sp.Size = p.Size;
            }
            return cmd;
        }
    }

    public class Parameter
    {
        public string Name { get; set; }
        public DataTypeEnum Type { get; set; }
        public ParameterDirectionEnum Direction { get; set; }
        public int Size { get; set; }
        public object Value { get; set; }
        public byte Precision { get; set; }
        public byte NumericScale { get; set; }
    }

    public class Parameters
    {
        internal readonly List<Parameter> Items = new List<Parameter>();

        public void Append(object Object)
        {
            Items.Add((Parameter)Object);
        }
    }
}
