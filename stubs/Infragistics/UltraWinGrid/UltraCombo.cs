// Stand-in for Infragistics.Win.UltraWinGrid.UltraCombo: a text box whose drop-down shows its DataSource as a grid;
// Value, Text and SelectedRow follow the chosen row through ValueMember and DisplayMember.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinGrid
{
    public class UltraCombo : Control, IValueList, ISupportInitialize
    {
        private const int ButtonWidth = 17;
        private readonly TextBox box = new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.None };
        private readonly UltraGrid list = new UltraGrid();
        private ToolStripDropDown drop;
        private bool settingText;
        private UltraGridRow selected;

        public UltraCombo()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.ResizeRedraw, true);
            BackColor = SystemColors.Window;
            Size = new Size(120, 21);
            Controls.Add(box);
            box.KeyDown += (s, e) =>
            {
                if (e.KeyCode == Keys.F4 || e.Alt && e.KeyCode == Keys.Down) { ShowDropDown(); e.Handled = true; }
                else OnKeyDown(e);
            };
            box.KeyUp += (s, e) => OnKeyUp(e);
            box.TextChanged += (s, e) => { if (!settingText) MatchText(); OnTextChanged(e); };
            // Text that matches no row is quietly cleared when focus leaves; the real control with
            // LimitToList raises ItemNotInList and by default keeps focus until a listed item is
            // chosen.
            box.Leave += (s, e) => { if (LimitToList && SelectedRow == null && box.Text.Length > 0) SetText(""); };
            list.InitializeLayout += (s, e) => InitializeLayout?.Invoke(this, e);
            list.RowPicked += (s, e) => { SelectedRow = list.ActiveRow; drop?.Close(); };
        }

        public event InitializeLayoutEventHandler InitializeLayout;
        public event CancelEventHandler BeforeDropDown;
        public event EventHandler AfterCloseUp;
        public event RowSelectedEventHandler RowSelected;
        public event EventHandler ValueChanged;

        public object DataSource
        {
            get { return list.DataSource; }
            set { var text = box.Text; list.DataSource = value; SelectedRowQuietly(null); MatchText(text); }
        }

        public string DisplayMember { get; set; }
        public string ValueMember { get; set; }
        public UltraGridLayout DisplayLayout => list.DisplayLayout;
        public RowsCollection Rows => list.Rows;
        /// <summary>
        /// Appearance, BorderStyle, UseOsThemes and DisplayStyle are only stored in this stub:
        /// OnPaint always draws a plain window-colored box with a flat button, while the real
        /// UltraCombo draws with these settings.
        /// </summary>
        public Appearance Appearance { get; set; } = new Appearance();
        public UIElementBorderStyle BorderStyle { get; set; }
        public DefaultableBoolean UseOsThemes { get; set; }
        public EmbeddableElementDisplayStyle DisplayStyle { get; set; }
        public bool LimitToList { get; set; }
        public int DropDownWidth { get; set; }
        public int MaxDropDownItems { get; set; } = 8;

        public CharacterCasing CharacterCasing
        {
            get { return box.CharacterCasing; }
            set { box.CharacterCasing = value; }
        }

        public override string Text
        {
            get { return box.Text; }
            set { SetText(value ?? ""); }
        }

        /// <summary>The chosen row; setting it shows its display text and raises RowSelected and ValueChanged.</summary>
        public UltraGridRow SelectedRow
        {
            get { return selected != null && Rows.Contains(selected) ? selected : null; }
            set
            {
                if (value == SelectedRow) return;
                var old = Value;
                SelectedRowQuietly(value);
                if (value != null) SetText(TextOf(value), false);
                RowSelected?.Invoke(this, new RowSelectedEventArgs(value));
                if (!Equals(old, Value)) ValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        public UltraGridRow ActiveRow
        {
            get { return SelectedRow; }
            set { SelectedRow = value; }
        }

        /// <summary>The ValueMember value of the chosen row, or the typed text when no row fits it.</summary>
        public object Value
        {
            get
            {
                var row = SelectedRow;
                var key = ValueKey;
                if (row != null && key != null) return row.Cells[key].Value;
                return box.Text.Length == 0 ? null : box.Text;
            }
            set
            {
                var key = ValueKey;
                var row = key == null || value == null ? null
                    : Rows.FirstOrDefault(r => string.Equals(Convert.ToString(r.Cells[key].Value), Convert.ToString(value), StringComparison.OrdinalIgnoreCase));
                if (row != null) SelectedRow = row;
                else
                {
                    SelectedRowQuietly(null);
                    SetText(value == null || value is DBNull ? "" : Convert.ToString(value), false);
                }
            }
        }

        private string ColumnKey(string member) =>
            !string.IsNullOrEmpty(member) && DisplayLayout.Bands.Count > 0 && DisplayLayout.Bands[0].Columns.Exists(member) ? member
            : DisplayLayout.Bands.Count > 0 && DisplayLayout.Bands[0].Columns.Count > 0 ? DisplayLayout.Bands[0].Columns[0].Key : null;

        private string ValueKey => ColumnKey(string.IsNullOrEmpty(ValueMember) ? DisplayMember : ValueMember);
        private string DisplayKey => ColumnKey(string.IsNullOrEmpty(DisplayMember) ? ValueMember : DisplayMember);
        private string TextOf(UltraGridRow row) => DisplayKey == null ? "" : row.Cells[DisplayKey].Text;

        private void SelectedRowQuietly(UltraGridRow row)
        {
            selected = row;
            list.ActiveRow = row;
            list.Selected.Rows.Set(row == null ? new UltraGridRow[0] : new[] { row });
        }

        private void SetText(string text, bool match = true)
        {
            settingText = true;
            box.Text = text;
            settingText = false;
            if (match) MatchText();
            OnTextChanged(EventArgs.Empty);
            Invalidate();
        }

        /// <summary>Chooses the row whose display text is the text (ignoring case), or none.</summary>
        private void MatchText(string text = null)
        {
            text = text ?? box.Text;
            var row = text.Length == 0 ? null : Rows.FirstOrDefault(r => string.Equals(TextOf(r), text, StringComparison.OrdinalIgnoreCase));
            if (row == SelectedRow) return;
            var old = Value;
            SelectedRowQuietly(row);
            if (row != null) RowSelected?.Invoke(this, new RowSelectedEventArgs(row));
            if (!Equals(old, Value)) ValueChanged?.Invoke(this, EventArgs.Empty);
        }

        string IValueList.GetText(object dataValue)
        {
            var key = ValueKey;
            var row = key == null ? null : Rows.FirstOrDefault(r => Equals(Convert.ToString(r.Cells[key].Value), Convert.ToString(dataValue)));
            return row == null ? null : TextOf(row);
        }

        IEnumerable<ValueListItem> IValueList.Items =>
            ValueKey == null ? Enumerable.Empty<ValueListItem>() : Rows.Select(r => new ValueListItem(r.Cells[ValueKey].Value, TextOf(r)));

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }

        // ---- drop-down ----

        public bool IsDroppedDown => drop != null && drop.Visible;

        public void ToggleDropdown()
        {
            if (IsDroppedDown) drop.Close();
            else ShowDropDown();
        }

        private void ShowDropDown()
        {
            if (drop != null && drop.Visible) return;
            var e = new CancelEventArgs();
            BeforeDropDown?.Invoke(this, e);
            if (e.Cancel || !Enabled) return;
            int lines = Math.Max(1, Math.Min(Rows.Count, MaxDropDownItems > 0 ? MaxDropDownItems : 8)) + 1;
            list.Font = Font;
            int columns = DisplayLayout.Bands.Count > 0 ? DisplayLayout.Bands[0].VisibleColumns.Sum(c => c.Width) + SystemInformation.VerticalScrollBarWidth + 2 : 0;
            list.Size = new Size(Math.Max(DropDownWidth > 0 ? DropDownWidth : Math.Max(Width, columns), 60), lines * (Font.Height + 6) + 4);
            if (drop != null)
            {
                drop.Items.Clear();
                drop.Dispose();
            }
            drop = new ToolStripDropDown { Padding = Padding.Empty };
            drop.Items.Add(new ToolStripControlHost(list) { Padding = Padding.Empty, Margin = Padding.Empty, AutoSize = false, Size = list.Size });
            drop.Closed += (s, a) => { AfterCloseUp?.Invoke(this, EventArgs.Empty); box.Focus(); };
            drop.Show(this, new Point(0, Height));
            if (SelectedRow != null) list.ActiveRowScrollRegion.ScrollRowIntoView(SelectedRow);
            list.Focus();
        }

        /// <summary>The drop-down and its grid are no child controls, so they go with the combo here.</summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                drop?.Dispose();
                list.Dispose();
            }
            base.Dispose(disposing);
        }

        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            box.SetBounds(3, Math.Max(0, (Height - box.PreferredHeight) / 2 + 1), Math.Max(0, Width - ButtonWidth - 5), box.PreferredHeight);
        }

        protected override void OnEnabledChanged(EventArgs e)
        {
            base.OnEnabledChanged(e);
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            box.BackColor = Enabled ? BackColor : SystemColors.Control;
            e.Graphics.Clear(box.BackColor);
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid);
            var button = new Rectangle(Width - ButtonWidth - 1, 1, ButtonWidth, Height - 2);
            ControlPaint.DrawComboButton(e.Graphics, button, Enabled ? ButtonState.Flat : ButtonState.Inactive);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            box.Focus();
            if (e.Button == MouseButtons.Left && e.X >= Width - ButtonWidth - 1) ShowDropDown();
        }
    }
}
