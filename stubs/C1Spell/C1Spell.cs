// Stand-in for the ComponentOne spell checker C1.Win.C1Spell.C1Spell: checks a text box's words with Hunspell and offers suggestions.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using WeCantSpell.Hunspell;

namespace C1.Win.C1Spell
{
    public class C1Spell : Component
    {
        const string DefaultDictionary = "/usr/share/hunspell/en_US.dic";
        static readonly Regex Word = new Regex(@"\p{L}+(?:'\p{L}+)*");
        static readonly Dictionary<string, WordList> Loaded = new Dictionary<string, WordList>();

        /// <summary>Plain word lists, one word a line, whose words count as spelt right.</summary>
        public string[] CustomDictFiles { get; set; }

        /// <summary>The word the user last put in place of a misspelt one.</summary>
        public string DialogChangedWord { get; set; } = "";

        public DialogProperties DialogProp { get; } = new DialogProperties();
        public int IntegerTag { get; set; }

        /// <summary>The Hunspell .dic file (its .aff beside it); empty means Debian's en_US dictionary.</summary>
        public string MainDictFile { get; set; } = "";

        public object Tag { get; set; }

        /// <summary>Kept only: this stand-in does not underline as the user types.</summary>
        public Color UnderlineColor { get; set; } = Color.Red;

        /// <summary>
        /// Checks the box's words in order: each misspelt one is selected and a dialog offers suggestions
        /// (Change puts the chosen word in its place, Ignore skips it, Ignore All skips it from then on, Cancel stops).
        /// Returns the number of misspelt words met.
        /// </summary>
        public int CheckControl(TextBoxBase box)
        {
            var words = Dictionary();
            var known = new HashSet<string>((CustomDictFiles ?? new string[0]).Where(File.Exists).SelectMany(File.ReadAllLines)
                .Select(w => w.Trim()), StringComparer.OrdinalIgnoreCase);
            int found = 0, pos = 0;
            for (var m = Word.Match(box.Text, pos); m.Success; m = Word.Match(box.Text, pos))
            {
                pos = m.Index + m.Length;
                if (known.Contains(m.Value) || words.Check(m.Value))
                    continue;
                found++;
                box.Select(m.Index, m.Length);
                box.ScrollToCaret();
                using (var dialog = new SpellDialog(DialogProp, m.Value, words.Suggest(m.Value)))
                {
                    var answer = dialog.ShowDialog(box.FindForm());
                    if (answer == DialogResult.Cancel)
                        break;
                    if (answer == DialogResult.Ignore)
                        known.Add(m.Value);
                    if (answer == DialogResult.Yes && dialog.Replacement != m.Value)
                    {
                        box.SelectedText = DialogChangedWord = dialog.Replacement;
                        pos = m.Index + dialog.Replacement.Length;
                    }
                }
            }
            return found;
        }

        WordList Dictionary()
        {
            var dic = string.IsNullOrEmpty(MainDictFile) ? DefaultDictionary : MainDictFile;
            lock (Loaded)
            {
                if (!Loaded.TryGetValue(dic, out var list))
                    Loaded[dic] = list = WordList.CreateFromFiles(dic, Path.ChangeExtension(dic, ".aff"));
                return list;
            }
        }
    }

    /// <summary>How the spelling dialog looks: its title, font and place (an empty place centres it on the form).</summary>
    public class DialogProperties
    {
        public string Title { get; set; } = "Spelling";
        public Font Font { get; set; }
        public Point Location { get; set; }
    }

    sealed class SpellDialog : Form
    {
        readonly TextBox change = new TextBox { Location = new Point(12, 56), Width = 240 };

        internal SpellDialog(DialogProperties look, string word, IEnumerable<string> suggestions)
        {
            Text = look.Title;
            if (look.Font != null)
                Font = look.Font;
            StartPosition = look.Location.IsEmpty ? FormStartPosition.CenterParent : FormStartPosition.Manual;
            Location = look.Location;
            FormBorderStyle = FormBorderStyle.FixedDialog;
            MinimizeBox = MaximizeBox = ShowInTaskbar = false;
            ClientSize = new Size(360, 250);
            var list = new ListBox { Location = new Point(12, 84), Size = new Size(240, 150) };
            list.Items.AddRange(suggestions.Cast<object>().ToArray());
            change.Text = list.Items.Count > 0 ? (string)list.Items[0] : word;
            list.SelectedIndexChanged += (s, e) => change.Text = list.SelectedItem as string ?? change.Text;
            list.DoubleClick += (s, e) => DialogResult = DialogResult.Yes;
            Controls.Add(new Label { Text = "Not in dictionary: " + word, Location = new Point(12, 12), AutoSize = true });
            Controls.Add(new Label { Text = "Change to:", Location = new Point(12, 36), AutoSize = true });
            Controls.Add(change);
            Controls.Add(list);
            int y = 54;
            foreach (var (caption, result) in new[] { ("Change", DialogResult.Yes), ("Ignore", DialogResult.No), ("Ignore All", DialogResult.Ignore), ("Cancel", DialogResult.Cancel) })
            {
                var button = new Button { Text = caption, DialogResult = result, Location = new Point(264, y), Width = 84 };
                Controls.Add(button);
                y += 34;
            }
            AcceptButton = (Button)Controls[4];
            CancelButton = (Button)Controls[7];
        }

        internal string Replacement => change.Text;
    }
}
