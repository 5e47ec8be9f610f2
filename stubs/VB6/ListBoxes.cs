// Stand-in for the VB6 compatibility DriveListBox and DirListBox: WinForms lists of this machine's drives and of a folder's subfolders.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.Compatibility.VB6
{
    /// <summary>A drop-down list of the drives that are ready; Drive is the chosen drive's root.</summary>
    public class DriveListBox : ComboBox
    {
        public DriveListBox()
        {
            DropDownStyle = ComboBoxStyle.DropDownList;
            foreach (var d in DriveInfo.GetDrives().Where(Ready))
                Items.Add(d.Name);
            if (Items.Count > 0)
                Drive = Environment.CurrentDirectory;
        }

        static bool Ready(DriveInfo d)
        {
            try
            {
                return d.IsReady;
            }
            catch (IOException)
            {
                return false;
            }
        }

        /// <summary>The chosen drive's root; set with any path on a listed drive, it chooses the drive holding that path.</summary>
        public string Drive
        {
            get => SelectedItem as string ?? "";
            set
            {
                var full = Path.GetFullPath(DirListBox.Local(value));
                var root = Items.Cast<string>().Where(r => full.StartsWith(r, StringComparison.OrdinalIgnoreCase))
                    .OrderByDescending(r => r.Length).FirstOrDefault();
                SelectedItem = root ?? throw new IOException("Device unavailable: " + value);
            }
        }
    }

    /// <summary>
    /// A folder list as VB6 shows it: the folders from the root down to Path, then Path's subfolders, each indented by its depth.
    /// A double-click (or Enter) on a folder makes it the Path; a new Path raises Change.
    /// </summary>
    public class DirListBox : ListBox
    {
        readonly List<string> folders = new List<string>();
        string path;

        public DirListBox()
        {
            Path = Environment.CurrentDirectory;
        }

        public event EventHandler Change;

        internal static string Local(string p) => System.IO.Path.DirectorySeparatorChar == '/' ? p.Replace('\\', '/') : p;

        public string Path
        {
            get => path;
            set
            {
                var full = System.IO.Path.GetFullPath(Local(value));
                if (full.Length > System.IO.Path.GetPathRoot(full).Length)
                    full = full.TrimEnd(System.IO.Path.DirectorySeparatorChar);
                if (!Directory.Exists(full))
                    throw new DirectoryNotFoundException("Path not found: " + value);
                if (string.Equals(full, path, StringComparison.Ordinal))
                    return;
                path = full;
                Fill();
                Change?.Invoke(this, EventArgs.Empty);
            }
        }

        void Fill()
        {
            var chain = new List<string>();
            for (var d = new DirectoryInfo(path); d != null; d = d.Parent)
                chain.Insert(0, d.FullName);
            string[] subs;
            try
            {
                subs = Directory.GetDirectories(path).OrderBy(s => s, StringComparer.OrdinalIgnoreCase).ToArray();
            }
            catch (UnauthorizedAccessException)
            {
                subs = new string[0];
            }
            BeginUpdate();
            Items.Clear();
            folders.Clear();
            for (int i = 0; i < chain.Count; i++)
                Add(chain[i], i);
            foreach (var s in subs)
                Add(s, chain.Count);
            SelectedIndex = chain.Count - 1;
            EndUpdate();
        }

        void Add(string folder, int depth)
        {
            var name = System.IO.Path.GetFileName(folder);
            Items.Add(new string(' ', 3 * depth) + (name == "" ? folder : name));
            folders.Add(folder);
        }

        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            if (SelectedIndex >= 0)
                Path = folders[SelectedIndex];
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyCode == Keys.Enter && SelectedIndex >= 0)
                Path = folders[SelectedIndex];
        }
    }
}
