// Stand-in for CrystalDecisions.CrystalReports.Engine (Crystal Reports runtime). No .rpt layout can
// be had, so a report is rendered plainly (ReportText.cs): its name, its parameters and the rows of
// its data source as a text table, then its subreports the same way. Load accepts any path and takes
// the report's name from it. Printing goes to a spool folder (Spool.cs), Export to the disk file.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.IO;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : Component
    {
        private readonly Dictionary<string, ReportDocument> subreports =
            new Dictionary<string, ReportDocument>(StringComparer.OrdinalIgnoreCase);
        private readonly List<DataTable> data = new List<DataTable>();
        private string name;

        public ReportDocument()
        {
            FilePath = "";
            Database = new Database();
            DataDefinition = new DataDefinition();
            ReportDefinition = new ReportDefinition(this);
            PrintOptions = new PrintOptions();
            ExportOptions = new ExportOptions();
        }

        public string FilePath { get; private set; }
        public Database Database { get; private set; }
        public DataDefinition DataDefinition { get; private set; }
        public ReportDefinition ReportDefinition { get; private set; }
        public PrintOptions PrintOptions { get; private set; }
        public ExportOptions ExportOptions { get; private set; }

        /// <summary>The name shown at the head of the printout.</summary>
        internal virtual string ReportName
        {
            get { return name ?? ""; }
        }

        internal IList<DataTable> Data
        {
            get { return data; }
        }

        internal IEnumerable<ReportDocument> Subreports
        {
            get { return subreports.Values; }
        }

        /// <summary>Takes the report's name from the file name; the layout itself is not read.</summary>
        public void Load(string filename)
        {
            if (string.IsNullOrEmpty(filename))
                throw new ArgumentException("No report file given.");
            FilePath = filename;
            name = Path.GetFileNameWithoutExtension(filename.Replace('\\', '/'));
        }

        /// <summary>Binds a DataSet, DataTable or ADODB Recordset; the rows are copied now.</summary>
        public void SetDataSource(object dataSource)
        {
            List<DataTable> tables = DataSourceReader.Read(dataSource);
            data.Clear();
            data.AddRange(tables);
            Database.Tables.Clear();
            foreach (DataTable t in tables)
                Database.Tables.Add(new Table(t.TableName));
        }

        public void SetDatabaseLogon(string user, string password)
        {
            SetDatabaseLogon(user, password, null, null);
        }

        public void SetDatabaseLogon(string user, string password, string server, string database)
        {
            foreach (Table t in Database.Tables)
            {
                ConnectionInfo c = t.LogOnInfo.ConnectionInfo;
                c.UserID = user;
                c.Password = password;
                if (server != null) c.ServerName = server;
                if (database != null) c.DatabaseName = database;
            }
            foreach (ReportDocument s in subreports.Values)
                s.SetDatabaseLogon(user, password, server, database);
        }

        public void SetParameterValue(string name, object val)
        {
            ParameterValues values = new ParameterValues();
            values.Add(new ParameterDiscreteValue { Value = val });
            DataDefinition.ParameterFields[name].ApplyCurrentValues(values);
        }

        /// <summary>Writes one printout file into the spool folder, headed by the printer name.</summary>
        public void PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            Spool.Print(PrintOptions.PrinterName, nCopies, ReportText.Render(this));
        }

        /// <summary>Writes the report to ExportOptions' DiskFileName (PDF or plain text).</summary>
        public void Export()
        {
            DiskFileDestinationOptions dest = ExportOptions.DestinationOptions as DiskFileDestinationOptions;
            if (ExportOptions.ExportDestinationType != ExportDestinationType.DiskFile || dest == null ||
                string.IsNullOrEmpty(dest.DiskFileName))
                throw new InvalidOperationException("Export needs a disk file destination with a file name.");
            string file = Spool.LocalPath(dest.DiskFileName);
            string dir = Path.GetDirectoryName(file);
            if (!string.IsNullOrEmpty(dir)) Directory.CreateDirectory(dir);
            string text = ReportText.Render(this);
            if (ExportOptions.ExportFormatType == ExportFormatType.PortableDocFormat)
                File.WriteAllBytes(file, PlainPdf.Write(text));
            else
                File.WriteAllText(file, text);
        }

        public void Refresh()
        {
        }

        public void Close()
        {
            data.Clear();
            subreports.Clear();
            FilePath = "";
        }

        internal ReportDocument OpenSubreport(string subreportName)
        {
            ReportDocument sub;
            if (!subreports.TryGetValue(subreportName, out sub))
            {
                sub = new ReportDocument();
                sub.name = subreportName;
                subreports[subreportName] = sub;
            }
            return sub;
        }
    }

    /// <summary>Base of the generated report classes (crpt*): the report is named by its resource.</summary>
    public class ReportClass : ReportDocument
    {
        public virtual string ResourceName { get; set; }
        public virtual bool NewGenerator { get; set; }
        public virtual string FullResourceName { get; set; }

        internal override string ReportName
        {
            get
            {
                if (FilePath != "" || string.IsNullOrEmpty(ResourceName)) return base.ReportName;
                return Path.GetFileNameWithoutExtension(ResourceName);
            }
        }
    }

    public class Database
    {
        public Database()
        {
            Tables = new Tables();
        }

        public Tables Tables { get; private set; }
    }

    /// <summary>The tables of the bound data source, one per DataTable.</summary>
    public class Tables : IEnumerable<Table>
    {
        private readonly List<Table> items = new List<Table>();

        public int Count
        {
            get { return items.Count; }
        }

        public Table this[int index]
        {
            get { return items[index]; }
        }

        internal void Add(Table t)
        {
            items.Add(t);
        }

        internal void Clear()
        {
            items.Clear();
        }

        public IEnumerator<Table> GetEnumerator()
        {
            return items.GetEnumerator();
        }

        IEnumerator IEnumerable.GetEnumerator()
        {
            return items.GetEnumerator();
        }
    }

    public class Table
    {
        internal Table(string name)
        {
            Name = name;
            LogOnInfo = new TableLogOnInfo();
        }

        public string Name { get; private set; }
        public TableLogOnInfo LogOnInfo { get; private set; }

        public void ApplyLogOnInfo(TableLogOnInfo logonInfo)
        {
            LogOnInfo = logonInfo;
        }
    }

    public class DataDefinition
    {
        public DataDefinition()
        {
            ParameterFields = new ParameterFieldDefinitions();
        }

        public ParameterFieldDefinitions ParameterFields { get; private set; }
    }

    /// <summary>The report's parameters, made on first use by name (no layout declares them).</summary>
    public class ParameterFieldDefinitions : IEnumerable<ParameterFieldDefinition>
    {
        private readonly List<ParameterFieldDefinition> items = new List<ParameterFieldDefinition>();

        public int Count
        {
            get { return items.Count; }
        }

        public ParameterFieldDefinition this[string name]
        {
            get
            {
                foreach (ParameterFieldDefinition p in items)
                    if (string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase)) return p;
                ParameterFieldDefinition made = new ParameterFieldDefinition(name);
                items.Add(made);
                return made;
            }
        }

        public ParameterFieldDefinition this[int index]
        {
            get
            {
                while (items.Count <= index) items.Add(new ParameterFieldDefinition("Parameter" + (items.Count + 1)));
                return items[index];
            }
        }

        public IEnumerator<ParameterFieldDefinition> GetEnumerator()
        {
            return items.GetEnumerator();
        }

        IEnumerator IEnumerable.GetEnumerator()
        {
            return items.GetEnumerator();
        }
    }

    public class ParameterFieldDefinition : IParameterField
    {
        internal ParameterFieldDefinition(string name)
        {
            Name = name;
            CurrentValues = new ParameterValues();
        }

        public string Name { get; private set; }
        public ParameterValues CurrentValues { get; private set; }

        public void ApplyCurrentValues(ParameterValues currentValues)
        {
            CurrentValues = currentValues ?? new ParameterValues();
        }
    }

    public class ReportDefinition
    {
        internal ReportDefinition(ReportDocument owner)
        {
            Sections = new Sections();
            ReportObjects = new ReportObjects(owner);
        }

        public Sections Sections { get; private set; }
        public ReportObjects ReportObjects { get; private set; }
    }

    public class Sections
    {
        private readonly List<Section> items = new List<Section>();

        public Section this[int index]
        {
            get
            {
                while (items.Count <= index) items.Add(new Section("Section" + (items.Count + 1)));
                return items[index];
            }
        }
    }

    public class Section
    {
        internal Section(string name)
        {
            Name = name;
        }

        public string Name { get; private set; }
    }

    /// <summary>Objects by name; every named object stands for a subreport of the owning report.</summary>
    public class ReportObjects
    {
        private readonly ReportDocument owner;
        private readonly Dictionary<string, ReportObject> items =
            new Dictionary<string, ReportObject>(StringComparer.OrdinalIgnoreCase);

        internal ReportObjects(ReportDocument owner)
        {
            this.owner = owner;
        }

        public ReportObject this[string name]
        {
            get
            {
                ReportObject o;
                if (!items.TryGetValue(name, out o))
                {
                    o = new SubreportObject(owner, name);
                    items[name] = o;
                }
                return o;
            }
        }
    }

    public class ReportObject
    {
        internal ReportObject(string name)
        {
            Name = name;
        }

        public string Name { get; private set; }
    }

    public class SubreportObject : ReportObject
    {
        private readonly ReportDocument owner;

        internal SubreportObject(ReportDocument owner, string name) : base(name)
        {
            this.owner = owner;
        }

        public string SubreportName
        {
            get { return Name; }
        }

        /// <summary>The subreport's document; the same one on every call, printed with its owner.</summary>
        public ReportDocument OpenSubreport(string subreportName)
        {
            return owner.OpenSubreport(subreportName);
        }
    }

    public class PrintOptions
    {
        public PrintOptions()
        {
            PrinterName = "";
        }

        public string PrinterName { get; set; }
        public PaperSize PaperSize { get; set; }
        public PaperOrientation PaperOrientation { get; set; }
    }
}
