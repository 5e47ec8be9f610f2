// Stand-in for the Infragistics.Win.UltraWinToolbars tools: buttons, state buttons, popup menus and value tools,
// each shown as a ToolStrip item; instances on toolbars share the SharedProps of the manager's tool of that key.
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Infragistics.Win.Misc;

namespace Infragistics.Win.UltraWinToolbars
{
    /// <summary>How a tool shows: by default an image alone on toolbars when it has one that is not blank, otherwise its text (image and text in menus).</summary>
    public enum ToolDisplayStyle { DefaultForToolType, ImageAndText = 4, TextOnlyRight, ImageAndTextOnShared }

    public class AppearancesSmall
    {
        private readonly SharedProps owner;
        private Infragistics.Win.Appearance appearance, appearanceOnToolbar;
        internal AppearancesSmall(SharedProps owner) { this.owner = owner; }
        public Infragistics.Win.Appearance Appearance { get { return appearance; } set { appearance = value; owner.Changed(); } }
        public Infragistics.Win.Appearance AppearanceOnToolbar { get { return appearanceOnToolbar; } set { appearanceOnToolbar = value; owner.Changed(); } }
    }

    /// <summary>Properties shared by every instance of a tool key.</summary>
    public class SharedProps
    {
        private readonly ToolBase owner;
        private string caption, toolTipText;
        private bool enabled = true, visible = true;
        private Shortcut shortcut;
        private ToolDisplayStyle displayStyle;

        internal SharedProps(ToolBase owner)
        {
            this.owner = owner;
            AppearancesSmall = new AppearancesSmall(this);
        }

        internal void Changed() { owner.Manager?.RefreshTool(owner.Key); }

        public AppearancesSmall AppearancesSmall { get; }
        public string Caption { get { return caption; } set { caption = value; Changed(); } }
        /// <summary>
        /// Category and CustomizerCaption are only stored; this stub has no customize dialog or
        /// runtime customizing, where the Infragistics manager shows them.
        /// </summary>
        public string Category { get; set; }
        public string CustomizerCaption { get; set; }
        public ToolDisplayStyle DisplayStyle { get { return displayStyle; } set { displayStyle = value; Changed(); } }
        public bool Enabled { get { return enabled; } set { enabled = value; Changed(); } }
        public Shortcut Shortcut { get { return shortcut; } set { shortcut = value; Changed(); } }
        public string ToolTipText { get { return toolTipText; } set { toolTipText = value; Changed(); } }
        public string ToolTipTextFormatted { get { return ToolTipText; } set { ToolTipText = value; } }
        public bool Visible { get { return visible; } set { visible = value; Changed(); } }
    }

    /// <summary>Properties of one placement of a tool.</summary>
    public class InstanceProps
    {
        public bool IsFirstInGroup { get; set; }
        public DefaultableBoolean Visible { get; set; }
        public int Width { get; set; }
    }

    public abstract class ToolBase
    {
        private readonly SharedProps ownProps;
        private UltraToolbarsManager manager;
        internal object Owner;

        protected ToolBase(string key)
        {
            Key = key;
            ownProps = new SharedProps(this);
        }

        public string Key { get; }

        /// <summary>The manager holding this tool, directly or through its toolbar or menu.</summary>
        internal UltraToolbarsManager Manager
        {
            get { return manager ?? (Owner as UltraToolbar)?.Manager ?? (Owner as ToolBase)?.Manager; }
            set { manager = value; }
        }

        public InstanceProps InstanceProps { get; } = new InstanceProps();

        /// <summary>The manager's tool of this key, whose shared properties and value every instance uses.</summary>
        internal ToolBase Root
        {
            get
            {
                ToolBase root = Manager?.Tools[Key];
                return root != null && root.GetType() == GetType() ? root : this;
            }
        }

        public SharedProps SharedProps { get { return Root.ownProps; } }

        internal abstract ToolStripItem CreateItem(bool inMenu);

        internal virtual void Update(ToolStripItem item, bool inMenu)
        {
            SharedProps sp = SharedProps;
            item.Enabled = sp.Enabled;
            item.Visible = sp.Visible && InstanceProps.Visible != DefaultableBoolean.False;
            item.ToolTipText = sp.ToolTipText;
            if (item is ToolStripControlHost)
            {
                return;
            }
            Infragistics.Win.Appearance app = (!inMenu ? sp.AppearancesSmall.AppearanceOnToolbar : null) ?? sp.AppearancesSmall.Appearance;
            item.Image = app?.Image as Image;
            item.Text = string.IsNullOrEmpty(sp.Caption) ? Key : sp.Caption;
            ToolDisplayStyle style = sp.DisplayStyle != ToolDisplayStyle.DefaultForToolType ? sp.DisplayStyle : Manager?.ToolbarSettings.ToolDisplayStyle ?? ToolDisplayStyle.DefaultForToolType;
            // A tool whose image is missing or a blank placeholder shows its text, so that it can be found.
            item.DisplayStyle = item.Image == null || IsBlank(item.Image) ? ToolStripItemDisplayStyle.Text
                : !inMenu && style == ToolDisplayStyle.DefaultForToolType ? ToolStripItemDisplayStyle.Image : ToolStripItemDisplayStyle.ImageAndText;
            if (item is ToolStripMenuItem mi && sp.Shortcut != Shortcut.None)
            {
                mi.ShortcutKeyDisplayString = new KeysConverter().ConvertToString((Keys)sp.Shortcut);
                mi.ShowShortcutKeys = true;
            }
        }

        /// <summary>True for an image of one colour throughout, as the program's placeholder art is.</summary>
        private static bool IsBlank(Image image)
        {
            Bitmap bitmap = image as Bitmap;
            if (bitmap == null) return false;
            Color first = bitmap.GetPixel(0, 0);
            for (int y = 0; y < bitmap.Height; y++)
            {
                for (int x = 0; x < bitmap.Width; x++)
                {
                    if (bitmap.GetPixel(x, y) != first) return false;
                }
            }
            return true;
        }

        /// <summary>What a click on the tool's item does.</summary>
        internal virtual void PerformClick() { Manager?.RaiseToolClick(this); }
    }

    public class ButtonTool : ToolBase
    {
        public ButtonTool(string key) : base(key) { }

        internal override ToolStripItem CreateItem(bool inMenu)
        {
            return inMenu ? (ToolStripItem)new ToolStripMenuItem() : new ToolStripButton();
        }
    }

    public class StateButtonTool : ButtonTool
    {
        private bool isChecked;

        /// <summary>
        /// The option set key is ignored in this stub, so state buttons given the same key do not
        /// act as a mutually exclusive group, unlike the Infragistics StateButtonTool, which joins
        /// the tool to that option set.
        /// </summary>
        public StateButtonTool(string key, string optionSetKey) : base(key) { }

        /// <summary>Setting a new state raises ToolClick, as the real control does.</summary>
        public bool Checked
        {
            get { return ((StateButtonTool)Root).isChecked; }
            set
            {
                StateButtonTool root = (StateButtonTool)Root;
                if (root.isChecked == value)
                {
                    return;
                }
                root.isChecked = value;
                Manager?.RefreshTool(Key);
                Manager?.RaiseToolClick(this);
            }
        }

        internal override void Update(ToolStripItem item, bool inMenu)
        {
            base.Update(item, inMenu);
            if (item is ToolStripButton b) b.Checked = Checked;
            if (item is ToolStripMenuItem m) m.Checked = Checked;
        }

        internal override void PerformClick() { Checked = !Checked; }
    }

    public class LabelTool : ToolBase
    {
        public LabelTool(string key) : base(key) { }
        internal override ToolStripItem CreateItem(bool inMenu) { return new ToolStripLabel(); }
        internal override void PerformClick() { }
    }

    public class PopupMenuTool : ToolBase
    {
        private readonly KeyedItems<ToolBase> tools;

        public PopupMenuTool(string key) : base(key)
        {
            // A change of the menu's tools shows in the menus built from it.
            tools = new KeyedItems<ToolBase>(t => t.Key, t => { t.Owner = this; Manager?.Rebuild(); }, () => Manager?.Rebuild());
        }

        /// <summary>The menu's tools; instances of the menu show the manager's menu's tools.</summary>
        public KeyedItems<ToolBase> Tools { get { return ((PopupMenuTool)Root).tools; } }

        internal override ToolStripItem CreateItem(bool inMenu)
        {
            ToolStripDropDownItem item = inMenu ? (ToolStripDropDownItem)new ToolStripMenuItem() : new ToolStripDropDownButton();
            Manager.AddItems(item.DropDownItems, Tools, true);
            return item;
        }

        internal override void PerformClick() { }
    }

    /// <summary>A tool holding a value: a change of the value raises ToolValueChanged.</summary>
    public abstract class ValueTool : ToolBase
    {
        private string text;

        protected ValueTool(string key) : base(key) { }

        public string Text
        {
            get { return ((ValueTool)Root).text; }
            set { SetText(value); }
        }

        internal void SetText(string value)
        {
            ValueTool root = (ValueTool)Root;
            if (root.text == value)
            {
                return;
            }
            root.text = value;
            Manager?.RefreshTool(Key);
            Manager?.RaiseToolValueChanged(this);
        }

        internal override void PerformClick() { }
    }

    public class TextBoxTool : ValueTool
    {
        public TextBoxTool(string key) : base(key) { }

        internal override ToolStripItem CreateItem(bool inMenu)
        {
            ToolStripTextBox box = new ToolStripTextBox();
            if (InstanceProps.Width > 0) box.Width = InstanceProps.Width;
            box.TextChanged += (s, e) => SetText(box.Text);
            return box;
        }

        internal override void Update(ToolStripItem item, bool inMenu)
        {
            base.Update(item, inMenu);
            if (item.Text != Text) item.Text = Text;
        }
    }

    public class ComboBoxTool : ValueTool
    {
        private ValueList valueList = new ValueList();
        private int selectedIndex = -1;

        public ComboBoxTool(string key) : base(key) { }

        public ValueList ValueList
        {
            get { return ((ComboBoxTool)Root).valueList; }
            set { ((ComboBoxTool)Root).valueList = value; Manager?.RefreshTool(Key); }
        }

        /// <summary>The index of the chosen entry of the value list; choosing one sets Text and raises ToolValueChanged.</summary>
        public int SelectedIndex
        {
            get { return ((ComboBoxTool)Root).selectedIndex; }
            set
            {
                ((ComboBoxTool)Root).selectedIndex = value;
                SetText(value >= 0 && value < ValueList.ValueListItems.Count ? ValueList.ValueListItems[value].ToString() : Text);
            }
        }

        internal override ToolStripItem CreateItem(bool inMenu)
        {
            ToolStripComboBox box = new ToolStripComboBox();
            box.DropDownStyle = ComboBoxStyle.DropDownList;
            if (InstanceProps.Width > 0) box.Width = InstanceProps.Width;
            Fill(box);
            box.DropDown += (s, e) => Fill(box);
            box.SelectedIndexChanged += (s, e) => { if (box.SelectedIndex != SelectedIndex) SelectedIndex = box.SelectedIndex; };
            return box;
        }

        /// <summary>Shows the value list's entries as they are now.</summary>
        private void Fill(ToolStripComboBox box)
        {
            string[] texts = ValueList.ValueListItems.Select(v => v.ToString()).ToArray();
            if (texts.SequenceEqual(box.Items.Cast<object>().Select(o => o.ToString()))) return;
            box.Items.Clear();
            box.Items.AddRange(texts);
            if (SelectedIndex < box.Items.Count) box.SelectedIndex = SelectedIndex;
        }

        internal override void Update(ToolStripItem item, bool inMenu)
        {
            base.Update(item, inMenu);
            ToolStripComboBox box = (ToolStripComboBox)item;
            Fill(box);
            if (box.SelectedIndex != SelectedIndex && SelectedIndex < box.Items.Count) box.SelectedIndex = SelectedIndex;
        }
    }

    public class FontListTool : ValueTool
    {
        public FontListTool(string key) : base(key) { }

        /// <summary>
        /// EditAppearance is only stored and is never applied to the combo box this stub builds,
        /// unlike the Infragistics tool, whose editor takes its look from it.
        /// </summary>
        public Infragistics.Win.Appearance EditAppearance { get; set; }

        internal override ToolStripItem CreateItem(bool inMenu)
        {
            ToolStripComboBox box = new ToolStripComboBox();
            box.DropDownStyle = ComboBoxStyle.DropDown;
            box.Width = InstanceProps.Width > 0 ? InstanceProps.Width : 140;
            foreach (FontFamily f in FontFamily.Families)
            {
                box.Items.Add(f.Name);
            }
            box.SelectedIndexChanged += (s, e) => SetText(box.Text);
            box.Leave += (s, e) => SetText(box.Text);
            return box;
        }

        internal override void Update(ToolStripItem item, bool inMenu)
        {
            base.Update(item, inMenu);
            if (Text != null && item.Text != Text) item.Text = Text;
        }
    }

    public class ToolEventArgs : EventArgs
    {
        public ToolEventArgs(ToolBase tool) { Tool = tool; }
        public ToolBase Tool { get; }
    }

    public class ToolClickEventArgs : ToolEventArgs
    {
        /// <summary>
        /// The list tool item argument is dropped here, and this stub's args have no ListToolItem
        /// property as the Infragistics class does.
        /// </summary>
        public ToolClickEventArgs(ToolBase tool, object listToolItem) : base(tool) { }
    }

    public delegate void ToolClickEventHandler(object sender, ToolClickEventArgs e);
    public delegate void ToolEventHandler(object sender, ToolEventArgs e);
}
