// Part of the Crystal Reports stand-in: the printer is a device, so a printout goes to a spool
// folder instead, one text file per PrintToPrinter call, headed by the printer name. The folder is
// the appSettings key CrystalSpoolFolder of the program's config, else "Spool" beside the exe.
using System;
using System.Configuration;
using System.IO;
using System.Text;
using System.Threading;

namespace CrystalDecisions.CrystalReports.Engine
{
    internal static class Spool
    {
        private static int sequence;

        internal static string Folder
        {
            get
            {
                string folder = null;
                try
                {
                    folder = ConfigurationManager.AppSettings["CrystalSpoolFolder"];
                }
                catch (ConfigurationErrorsException)
                {
                }
                if (string.IsNullOrEmpty(folder))
                    folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Spool");
                return LocalPath(folder);
            }
        }

        internal static string Print(string printerName, int copies, string text)
        {
            string folder = Folder;
            Directory.CreateDirectory(folder);
            string file = Path.Combine(folder, string.Format("{0:yyyyMMdd_HHmmss_fff}_{1:D4}.txt",
                DateTime.Now, Interlocked.Increment(ref sequence)));
            StringBuilder sb = new StringBuilder();
            sb.AppendLine("Printer: " + (string.IsNullOrEmpty(printerName) ? "(default)" : printerName));
            sb.AppendLine("Copies: " + copies);
            sb.AppendLine();
            sb.Append(text);
            File.WriteAllText(file, sb.ToString());
            return file;
        }

        /// <summary>Windows separators in a path the code builds become this system's.</summary>
        internal static string LocalPath(string path)
        {
            return Path.DirectorySeparatorChar == '/' ? path.Replace('\\', '/') : path;
        }
    }
}
