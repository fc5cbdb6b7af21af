// Stand-in for CrystalDecisions.Shared (Crystal Reports runtime): the option, parameter and logon
// types the suite's report code calls. No layout engine stands behind them; see ReportDocument.cs.
using System;
using System.Collections.Generic;

namespace CrystalDecisions.Shared
{
    public enum ExportDestinationType
    {
        NoDestination = 0,
        DiskFile = 1
    }

    public enum ExportFormatType
    {
        NoFormat = 0,
        Excel = 4,
        PortableDocFormat = 5
    }

    public enum PaperOrientation
    {
        DefaultPaperOrientation = 0,
        Portrait = 1,
        Landscape = 2
    }

    /// <summary>Paper kinds numbered as the printer's raw paper kind (the code assigns RawKind).</summary>
    public enum PaperSize
    {
        DefaultPaperSize = 0,
        PaperLetter = 1,
        PaperA4 = 9
    }

    /// <summary>Where and in which format ReportDocument.Export writes.</summary>
    public class ExportOptions
    {
        public ExportDestinationType ExportDestinationType { get; set; }
        public ExportFormatType ExportFormatType { get; set; }
        public object DestinationOptions { get; set; }
        public object FormatOptions { get; set; }
    }

    public class DiskFileDestinationOptions
    {
        public string DiskFileName { get; set; }
    }

    public class PdfRtfWordFormatOptions
    {
    }

    public class ExcelFormatOptions
    {
    }

    public abstract class ParameterValue
    {
    }

    public class ParameterDiscreteValue : ParameterValue
    {
        public object Value { get; set; }
    }

    public class ParameterRangeValue : ParameterValue
    {
        public object StartValue { get; set; }
        public object EndValue { get; set; }
    }

    public class ParameterValues : List<ParameterValue>
    {
    }

    /// <summary>A named report parameter and the values applied to it.</summary>
    public interface IParameterField
    {
        string Name { get; }
        ParameterValues CurrentValues { get; }
    }

    /// <summary>A parameter made by the caller (the report's own are ParameterFieldDefinition).</summary>
    public class ParameterField : IParameterField
    {
        public ParameterField()
        {
            CurrentValues = new ParameterValues();
        }

        public string Name { get; set; }
        public ParameterValues CurrentValues { get; set; }
    }

    public class ParameterFields : List<ParameterField>
    {
    }

    public class ConnectionInfo
    {
        public string ServerName { get; set; }
        public string DatabaseName { get; set; }
        public string UserID { get; set; }
        public string Password { get; set; }
    }

    public class TableLogOnInfo
    {
        public TableLogOnInfo()
        {
            ConnectionInfo = new ConnectionInfo();
        }

        public ConnectionInfo ConnectionInfo { get; set; }
    }

    /// <summary>A viewer request, handed to ICachedReport.GetCustomizedCacheKey.</summary>
    public class RequestContext
    {
    }
}
