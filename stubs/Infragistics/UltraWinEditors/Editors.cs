// Stand-in for Infragistics.Win.UltraWinEditors: text, combo, date, numeric and check editors built on the
// WinForms TextBox, ComboBox, DateTimePicker and CheckBox, raising the events the code handles.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using Infragistics.Win.Misc;
using Infragistics.Win.UltraWinMaskedEdit;

namespace Infragistics.Win.UltraWinEditors
{
    public enum NumericType { Integer, Double }

    /// <summary>An editor around one inner WinForms control whose text, keys and focus it passes on as its own.</summary>
    public abstract class TextEditorControlBase : Control, ISupportInitialize
    {
        protected readonly Control Inner;

        protected TextEditorControlBase(Control inner)
        {
            Inner = inner;
            inner.Dock = DockStyle.Fill;
            Controls.Add(inner);
            inner.TextChanged += (s, e) => OnTextChanged(e);
            inner.KeyDown += (s, e) => OnKeyDown(e);
            inner.KeyPress += (s, e) => OnKeyPress(e);
            inner.KeyUp += (s, e) => OnKeyUp(e);
            inner.GotFocus += (s, e) => OnGotFocus(e);
            inner.LostFocus += (s, e) => OnLostFocus(e);
        }

        /// <summary>
        /// Appearance, DisplayStyle and UseAppStyling are only stored here and never change how the
        /// editor looks; the library's editors draw with them.
        /// </summary>
        public Infragistics.Win.Appearance Appearance { get; set; }
        public EmbeddableElementDisplayStyle DisplayStyle { get; set; }
        public bool UseAppStyling { get; set; }

        public override string Text
        {
            get { return Inner.Text; }
            set { Inner.Text = value; }
        }

        public override Color BackColor
        {
            get { return base.BackColor; }
            set { base.BackColor = value; Inner.BackColor = value; }
        }

        protected override void OnGotFocus(EventArgs e)
        {
            if (!Inner.Focused)
            {
                Inner.Focus();
                return;
            }
            base.OnGotFocus(e);
        }

        /// <summary>Selects the whole text, where the editor holds a text box.</summary>
        public void SelectAll() => (Inner as TextBoxBase)?.SelectAll();

        public void BeginInit() { }
        public void EndInit() { }
    }

    public abstract class EditorButtonBase
    {
    }

    /// <summary>A button at the editor's edge that drops its Control down under the editor.</summary>
    public class DropDownEditorButton : EditorButtonBase
    {
        public Control Control { get; set; }
    }

    public class EditorButtonEventArgs : EventArgs
    {
        public EditorButtonEventArgs(EditorButtonBase button) { Button = button; }
        public EditorButtonBase Button { get; }
    }

    public class BeforeEditorButtonDropDownEventArgs : EditorButtonEventArgs
    {
        public BeforeEditorButtonDropDownEventArgs(EditorButtonBase button) : base(button) { }
        public bool Cancel { get; set; }
    }

    public delegate void EditorButtonEventHandler(object sender, EditorButtonEventArgs e);
    public delegate void BeforeEditorButtonDropDownEventHandler(object sender, BeforeEditorButtonDropDownEventArgs e);

    public class UltraTextEditor : TextEditorControlBase
    {
        public UltraTextEditor() : base(new TextBox())
        {
            // Buttons here have no key, so looking a button up by a non-null key always gives
            // null; the library finds editor buttons by their Key.
            ButtonsRight = new KeyedItems<EditorButtonBase>(b => null, AddButton);
        }

        public event BeforeEditorButtonDropDownEventHandler BeforeEditorButtonDropDown;
        public event EditorButtonEventHandler AfterEditorButtonCloseUp;

        public KeyedItems<EditorButtonBase> ButtonsRight { get; }

        public bool AcceptsReturn
        {
            get { return ((TextBox)Inner).AcceptsReturn; }
            // Setting AcceptsReturn here also turns multiline on or off; the library's text editor
            // keeps Multiline as a property of its own.
            set { ((TextBox)Inner).AcceptsReturn = value; ((TextBox)Inner).Multiline = value; }
        }

        public bool ReadOnly
        {
            get { return ((TextBox)Inner).ReadOnly; }
            set { ((TextBox)Inner).ReadOnly = value; }
        }

        private void AddButton(EditorButtonBase button)
        {
            // Every button, whatever its kind, is drawn as the same arrow. Removing one from
            // ButtonsRight leaves it on screen, since no removal callback is given. The library
            // draws each kind of button in its own way and takes it away when it is removed.
            Button b = new Button { Text = "\u25BC", Dock = DockStyle.Right, Width = 18, FlatStyle = FlatStyle.Flat, TabStop = false };
            b.Font = new Font(FontFamily.GenericSansSerif, 6f);
            b.Click += (s, e) => DropDown(button as DropDownEditorButton);
            Controls.Add(b);
        }

        /// <summary>Shows the button's control in a drop-down under the editor and puts it back when it closes.</summary>
        private void DropDown(DropDownEditorButton button)
        {
            if (button?.Control == null) return;
            BeforeEditorButtonDropDownEventArgs args = new BeforeEditorButtonDropDownEventArgs(button);
            BeforeEditorButtonDropDown?.Invoke(this, args);
            if (args.Cancel) return;
            Control c = button.Control;
            Control parent = c.Parent;
            Rectangle bounds = c.Bounds;
            bool visible = c.Visible;
            ToolStripDropDown drop = new ToolStripDropDown { Padding = Padding.Empty };
            c.Location = Point.Empty;
            drop.Items.Add(new ToolStripControlHost(c) { AutoSize = false, Size = c.Size, Margin = Padding.Empty, Padding = Padding.Empty });
            c.Visible = true;
            drop.Closed += (s, e) =>
            {
                drop.Items.Clear();
                parent?.Controls.Add(c);
                c.Bounds = bounds;
                c.Visible = visible;
                AfterEditorButtonCloseUp?.Invoke(this, new EditorButtonEventArgs(button));
                drop.Dispose();
            };
            drop.Show(this, new Point(Math.Min(0, Width - c.Width), Height));
        }
    }

    public class UltraComboEditor : TextEditorControlBase
    {
        private int lastValid = -1;

        public UltraComboEditor() : base(new ComboBox())
        {
            Combo.DropDown += (s, e) => SyncItems();
            Combo.SelectedIndexChanged += (s, e) =>
            {
                lastValid = Combo.SelectedIndex;
                ValueChanged?.Invoke(this, EventArgs.Empty);
            };
            Combo.TextUpdate += (s, e) => ValueChanged?.Invoke(this, EventArgs.Empty);
            Combo.Validating += (s, e) =>
            {
                if (LimitToList && Text.Length > 0 && FindStringExact(Text) < 0)
                {
                    Text = lastValid >= 0 && lastValid < Items.Count ? Items[lastValid].ToString() : "";
                }
            };
        }

        public event EventHandler ValueChanged;

        private ComboBox Combo { get { return (ComboBox)Inner; } }

        /// <summary>The entries; the drop-down shows them as they are when it opens.</summary>
        public ValueListItemsCollection Items { get; } = new ValueListItemsCollection();
        /// <summary>
        /// AutoCompleteMode is only stored and does not suggest or append text while typing, unlike
        /// the library's combo editor.
        /// </summary>
        public Infragistics.Win.AutoCompleteMode AutoCompleteMode { get; set; }
        public bool LimitToList { get; set; }

        public Infragistics.Win.DropDownStyle DropDownStyle
        {
            get { return Combo.DropDownStyle == ComboBoxStyle.DropDownList ? Infragistics.Win.DropDownStyle.DropDownList : Infragistics.Win.DropDownStyle.DropDown; }
            set { SyncItems(); Combo.DropDownStyle = value == Infragistics.Win.DropDownStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown; }
        }

        public int MaxDropDownItems
        {
            get { return Combo.MaxDropDownItems; }
            set { Combo.MaxDropDownItems = value; }
        }

        public override string Text
        {
            get { return Combo.Text; }
            set
            {
                SyncItems();
                int i = FindStringExact(value);
                if (Combo.DropDownStyle == ComboBoxStyle.DropDownList || i >= 0) Combo.SelectedIndex = i;
                if (Combo.DropDownStyle != ComboBoxStyle.DropDownList) Combo.Text = value;
            }
        }

        /// <summary>The index of the entry whose text is the given text, ignoring case, or -1.</summary>
        public int FindStringExact(string text)
        {
            for (int i = 0; i < Items.Count; i++)
            {
                if (string.Equals(Items[i].ToString(), text, StringComparison.OrdinalIgnoreCase)) return i;
            }
            return -1;
        }

        protected override void OnInvalidated(InvalidateEventArgs e)
        {
            base.OnInvalidated(e);
            SyncItems();
        }

        private void SyncItems()
        {
            if (Combo.Items.Count == Items.Count && Enumerable.Range(0, Items.Count).All(i => Equals(Combo.Items[i], Items[i].ToString()))) return;
            string text = Combo.Text;
            int sel = Combo.SelectedIndex;
            Combo.BeginUpdate();
            Combo.Items.Clear();
            Combo.Items.AddRange(Items.Select(v => v.ToString()).ToArray());
            Combo.EndUpdate();
            if (sel >= 0 && sel < Combo.Items.Count) Combo.SelectedIndex = sel;
            else if (Combo.DropDownStyle != ComboBoxStyle.DropDownList) Combo.Text = text;
        }
    }

    public class UltraDateTimeEditor : TextEditorControlBase
    {
        private bool empty;

        public UltraDateTimeEditor() : base(new DateTimePicker { Format = DateTimePickerFormat.Short })
        {
            Picker.ValueChanged += (s, e) =>
            {
                ShowEmpty(false);
                OnTextChanged(e);
            };
        }

        private DateTimePicker Picker { get { return (DateTimePicker)Inner; } }

        /// <summary>The date, or null when the editor is empty; strings and DBNull are taken as the code hands them.</summary>
        public object Value
        {
            get { return empty ? null : (object)Picker.Value.Date; }
            set
            {
                DateTime d;
                if (value == null || value is DBNull || (value is string s && !DateTime.TryParse(s, out d)))
                {
                    if (!empty)
                    {
                        ShowEmpty(true);
                        OnTextChanged(EventArgs.Empty);
                    }
                    return;
                }
                DateTime date = Convert.ToDateTime(value, CultureInfo.CurrentCulture);
                date = date < Picker.MinDate ? Picker.MinDate : date > Picker.MaxDate ? Picker.MaxDate : date;
                bool wasEmpty = empty;
                ShowEmpty(false);
                if (Picker.Value != date) Picker.Value = date;
                else if (wasEmpty) OnTextChanged(EventArgs.Empty);
            }
        }

        public DateTime DateTime
        {
            get { return Picker.Value.Date; }
            set { Value = value; }
        }

        public override string Text
        {
            get { return empty ? "" : Picker.Value.ToShortDateString(); }
            set { Value = value; }
        }

        private void ShowEmpty(bool isEmpty)
        {
            empty = isEmpty;
            Picker.Format = isEmpty ? DateTimePickerFormat.Custom : DateTimePickerFormat.Short;
            Picker.CustomFormat = " ";
        }
    }

    /// <summary>A number box: Value is the number typed (or null when Nullable and empty), shown with the mask's decimals.</summary>
    public class UltraNumericEditor : TextEditorControlBase
    {
        public UltraNumericEditor() : base(new TextBox { TextAlign = HorizontalAlignment.Right })
        {
            Inner.KeyPress += (s, e) =>
            {
                if (!e.Handled && !char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && e.KeyChar != '-'
                    && e.KeyChar.ToString() != NumberFormatInfo.CurrentInfo.NumberDecimalSeparator)
                {
                    e.Handled = true;
                }
            };
            Inner.Leave += (s, e) =>
            {
                Value = Value;
                AfterExitEditMode?.Invoke(this, EventArgs.Empty);
            };
        }

        public event EventHandler AfterExitEditMode;

        /// <summary>
        /// MaskInput is read only for its count of decimal places, and MaskClipMode,
        /// MaskDisplayMode and PromptChar are only stored. The library's numeric editor applies the
        /// mask while the user types and shows the prompt characters.
        /// </summary>
        public string MaskInput { get; set; }
        public MaskMode MaskClipMode { get; set; }
        public MaskMode MaskDisplayMode { get; set; }
        public bool Nullable { get; set; }
        public NumericType NumericType { get; set; }
        public char PromptChar { get; set; }

        public HorizontalAlignment TextAlign
        {
            get { return ((TextBox)Inner).TextAlign; }
            set { ((TextBox)Inner).TextAlign = value; }
        }

        public object Value
        {
            get
            {
                decimal d;
                if (!decimal.TryParse(Inner.Text.Trim(), NumberStyles.Number, CultureInfo.CurrentCulture, out d))
                {
                    if (Nullable) return DBNull.Value;
                    d = 0;
                }
                return NumericType == NumericType.Integer ? (object)(int)Math.Round(d) : (double)d;
            }
            set
            {
                if (value == null || value is DBNull || (value is string s && s.Trim().Length == 0))
                {
                    Inner.Text = Nullable ? "" : Format(0);
                    return;
                }
                Inner.Text = Format(Convert.ToDecimal(value, CultureInfo.CurrentCulture));
            }
        }

        /// <summary>Writes the number with the decimals the mask asks for ("nn.nn" or "{double:-9.2}").</summary>
        private string Format(decimal d)
        {
            if (NumericType == NumericType.Integer) return Math.Round(d).ToString(CultureInfo.CurrentCulture);
            string mask = MaskInput ?? "";
            int dot = mask.LastIndexOf('.');
            int places = dot < 0 ? 2 : mask.Skip(dot + 1).TakeWhile(char.IsLetterOrDigit).Count();
            if (mask.StartsWith("{") && dot >= 0) int.TryParse(new string(mask.Skip(dot + 1).TakeWhile(char.IsDigit).ToArray()), out places);
            return d.ToString("F" + places, CultureInfo.CurrentCulture);
        }
    }

    public class UltraCheckEditor : CheckBox, ISupportInitialize
    {
        /// <summary>
        /// Appearance, ImageTransparentColor and Style are only stored here. The library's check
        /// editor draws with them, and Style chooses between a check box look and a button look.
        /// </summary>
        public new Infragistics.Win.Appearance Appearance { get; set; }
        public Color BackColorInternal { get { return BackColor; } set { BackColor = value; } }
        public Color ImageTransparentColor { get; set; }
        public EditCheckStyle Style { get; set; }
        public bool UseMnemonics { get { return UseMnemonic; } set { UseMnemonic = value; } }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
