// Stand-in for the usage-tracking and error-report library BQInstrument100: nothing is sent; what it would send stays in a local log.
using System;
using System.IO;
using System.Linq;

namespace BQInstrument100
{
    /// <summary>Usage tracking: one line per start and end of a screen in UsageLog.txt, in the folder SetAppPath names.</summary>
    public class clsInstrument
    {
        string product = "", company = "", app = "", ftpHost = "", user = "";

        public string SetAppPath { set => UsageLog.Folder = value; }
        public string SetProductCode { set => product = value; }
        public string SetCompanyName { set => company = value; }
        public string SetAppName { set => app = value; }
        public string SetFTPHost { set => ftpHost = value; }
        public string SetUserName { set => user = value; }

        /// <summary>Taken and dropped: nothing is uploaded, and a password is never written to the log.</summary>
        public string SetPassword { set { } }

        public void StartUsageTrack(string name) => UsageLog.Append("START", app, product, company, name);

        public void EndUsageTrack(string name) => UsageLog.Append("END", app, product, company, name);

        /// <summary>The upload server cannot be had: the log stays where it is, with a line saying what was not sent where.</summary>
        public void FTPUsageLogToBRINOMEX() => UsageLog.Append("UPLOAD NOT SENT", app, product, company, ftpHost + " as " + user);
    }

    /// <summary>Error reports: the report server cannot be had, so each report is a line in the local log.</summary>
    public class frmSendMessage
    {
        string server = "";

        public string SetBRINOMEXServerAddress { set => server = value; }

        public void SendErrorsToBRINOMEX(int errorNumber, string description, string procedure, string appName, object attachment) =>
            UsageLog.Append("ERROR NOT SENT", appName, "", "", procedure + ": error " + errorNumber + ": " + description + (server == "" ? "" : " (for " + server + ")"));
    }

    /// <summary>Imported by the accounting add-in; no member of it is used.</summary>
    public static class clsCommonFunc { }

    static class UsageLog
    {
        internal static string Folder = AppDomain.CurrentDomain.BaseDirectory;

        /// <summary>Appends a tab-separated line: local time, then the parts. A log that cannot be written is skipped, never the program.</summary>
        internal static void Append(params string[] parts)
        {
            try
            {
                var folder = Path.DirectorySeparatorChar == '/' ? Folder.Replace('\\', '/') : Folder;
                Directory.CreateDirectory(folder);
                File.AppendAllText(Path.Combine(folder, "UsageLog.txt"), DateTime.Now.ToString("s") + "\t"
                    + string.Join("\t", parts.Select(p => (p ?? "").Replace('\t', ' ').Replace('\r', ' ').Replace('\n', ' '))) + Environment.NewLine);
            }
            catch (Exception e) when (e is IOException || e is UnauthorizedAccessException)
            {
            }
        }
    }
}
