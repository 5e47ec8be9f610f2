// Stand-in for Infragistics.Win.UltraWinToolbars.UltraToolbarsManager: docks its toolbars (a MenuStrip for a bar of
// menus, else a ToolStrip) in its dock areas, attaches popup menus as context menus and raises the tool events.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Infragistics.Win.Misc;

namespace Infragistics.Win.UltraWinToolbars
{
    public enum DockedPosition { Top, Bottom, Left, Right }
    public enum ToolbarStyle { Office2003 = 3, Office2007 = 5, WindowsXP = 7 }

    public class ToolbarSettings
    {
        /// <summary>
        /// Of these settings, this stub reads only ToolDisplayStyle, and only on the manager's own
        /// settings (a toolbar's Settings are never read). The others are kept but have no effect,
        /// unlike the Infragistics manager, where they govern docking, floating, hiding,
        /// customizing and layout.
        /// </summary>
        public DefaultableBoolean AllowCustomize { get; set; }
        public DefaultableBoolean AllowDockBottom { get; set; }
        public DefaultableBoolean AllowDockLeft { get; set; }
        public DefaultableBoolean AllowDockRight { get; set; }
        public DefaultableBoolean AllowDockTop { get; set; }
        public DefaultableBoolean AllowFloating { get; set; }
        public DefaultableBoolean AllowHiding { get; set; }
        public UIElementBorderStyle BorderStyleDocked { get; set; }
        public TextPlacement CaptionPlacement { get; set; }
        public DefaultableBoolean FillEntireRow { get; set; }
        public ToolDisplayStyle ToolDisplayStyle { get; set; }
        public int ToolSpacing { get; set; }
    }

    public class UltraToolbar
    {
        private bool visible = true;
        internal UltraToolbarsManager Manager;

        public UltraToolbar(string key)
        {
            Key = key;
            Tools = new KeyedItems<ToolBase>(t => t.Key, t => { t.Owner = this; Manager?.Rebuild(); });
        }

        public string Key { get; }
        public string Text { get; set; }
        public int DockedColumn { get; set; }
        public int DockedRow { get; set; }
        private DockedPosition dockedPosition = DockedPosition.Top;

        public DockedPosition DockedPosition
        {
            get { return dockedPosition; }
            set { dockedPosition = value; Manager?.Rebuild(); }
        }
        /// <summary>
        /// The floating location and size are only stored, because toolbars in this stub are always
        /// docked and never float.
        /// </summary>
        public Point FloatingLocation { get; set; }
        public Size FloatingSize { get; set; }
        public ToolbarSettings Settings { get; } = new ToolbarSettings();
        public KeyedItems<ToolBase> Tools { get; }
        public KeyedItems<ToolBase> NonInheritedTools { get { return Tools; } }

        public bool Visible
        {
            get { return visible; }
            set { visible = value; Manager?.Rebuild(); }
        }
    }

    /// <summary>The strip along one side of the container in which the manager docks toolbars.</summary>
    public class UltraToolbarsDockArea : Panel
    {
        private DockedPosition dockedPosition;
        private UltraToolbarsManager manager;

        public DockedPosition DockedPosition
        {
            get { return dockedPosition; }
            set
            {
                dockedPosition = value;
                Dock = value == DockedPosition.Top ? DockStyle.Top : value == DockedPosition.Bottom ? DockStyle.Bottom
                    : value == DockedPosition.Left ? DockStyle.Left : DockStyle.Right;
            }
        }

        public UltraToolbarsManager ToolbarsManager
        {
            get { return manager; }
            set { manager = value; manager?.DockAreas.Add(this); }
        }

        /// <summary>Shows the strips, the first row outermost, and fits the area to them.</summary>
        internal void Show(List<ToolStrip> strips)
        {
            SuspendLayout();
            foreach (Control c in Controls.Cast<Control>().ToList())
            {
                c.Dispose();
            }
            bool across = dockedPosition == DockedPosition.Top || dockedPosition == DockedPosition.Bottom;
            int extent = 0;
            foreach (ToolStrip strip in strips)
            {
                strip.Dock = Dock;
                Controls.Add(strip);
                if (dockedPosition == DockedPosition.Bottom) strip.SendToBack(); else strip.BringToFront();
                extent += across ? strip.PreferredSize.Height : strip.PreferredSize.Width;
            }
            if (across) Height = extent; else Width = extent;
            ResumeLayout(true);
        }
    }

    public class UltraToolbarsManager : Component, ISupportInitialize
    {
        private readonly Dictionary<Control, string> contextMenus = new Dictionary<Control, string>();
        private readonly List<(ToolBase Tool, ToolStripItem Item, bool InMenu)> items = new List<(ToolBase, ToolStripItem, bool)>();
        private int updating;
        private bool initializing, deferred;
        private Control container;
        private Form keyForm;
        internal readonly List<UltraToolbarsDockArea> DockAreas = new List<UltraToolbarsDockArea>();

        public UltraToolbarsManager(IContainer container)
        {
            container?.Add(this);
            Tools = new KeyedItems<ToolBase>(t => t.Key, t => { t.Manager = this; Rebuild(); });
            Toolbars = new KeyedItems<UltraToolbar>(t => t.Key, t => { t.Manager = this; Rebuild(); });
        }

        public event ToolClickEventHandler ToolClick;
        public event ToolEventHandler ToolValueChanged;

        public KeyedItems<ToolBase> Tools { get; }
        public KeyedItems<UltraToolbar> Toolbars { get; }
        public ToolbarSettings ToolbarSettings { get; } = new ToolbarSettings();
        public Infragistics.Win.Appearance Appearance { get; } = new Infragistics.Win.Appearance();
        /// <summary>
        /// These properties are only stored. None of them changes how this stub builds, draws or
        /// locks its strips, unlike the Infragistics manager, where they affect images, styling,
        /// MDI merging and menus. ImageSizeSmall is the one exception: Rebuild uses it to scale
        /// strip images.
        /// </summary>
        public int DesignerFlags { get; set; }
        public Type DockWithinContainerBaseType { get; set; }
        public Size ImageSizeLarge { get; set; }
        public Size ImageSizeSmall { get; set; }
        public bool LockToolbars { get; set; }
        public bool MdiMergeable { get; set; }
        public int ShowFullMenusDelay { get; set; }
        public bool ShowQuickCustomizeButton { get; set; }
        public ToolbarStyle Style { get; set; }
        public bool UseAppStyling { get; set; }

        /// <summary>The control whose sides the toolbars dock to; shortcuts are taken from its form.</summary>
        public Control DockWithinContainer
        {
            get { return container; }
            set { container = value; Rebuild(); }
        }

        public void BeginInit() { initializing = true; }

        public void EndInit()
        {
            initializing = false;
            Rebuild();
        }

        public void BeginUpdate() { updating++; }

        public void EndUpdate()
        {
            if (updating > 0) updating--;
            if (updating == 0) RefreshTool(null);
        }

        /// <summary>Shows the popup menu tool of this key as the control's context menu.</summary>
        public void SetContextMenuUltra(Control control, string key)
        {
            contextMenus[control] = key;
            Rebuild();
        }

        internal void RaiseToolClick(ToolBase tool) { ToolClick?.Invoke(this, new ToolClickEventArgs(tool, null)); }

        internal void RaiseToolValueChanged(ToolBase tool) { ToolValueChanged?.Invoke(this, new ToolEventArgs(tool)); }

        /// <summary>Brings every item of the key (all keys when null) up to date with its tool.</summary>
        internal void RefreshTool(string key)
        {
            if (updating > 0) return;
            foreach ((ToolBase Tool, ToolStripItem Item, bool InMenu) p in items)
            {
                if (key == null || string.Equals(p.Tool.Key, key, StringComparison.OrdinalIgnoreCase))
                {
                    p.Tool.Update(p.Item, p.InMenu);
                }
            }
        }

        internal void AddItems(ToolStripItemCollection target, IEnumerable<ToolBase> tools, bool inMenu)
        {
            foreach (ToolBase tool in tools)
            {
                if (tool.InstanceProps.IsFirstInGroup && target.Count > 0)
                {
                    target.Add(new ToolStripSeparator());
                }
                ToolStripItem item = tool.CreateItem(inMenu);
                if (!(item is ToolStripControlHost))
                {
                    item.Click += (s, e) => tool.PerformClick();
                }
                target.Add(item);
                items.Add((tool, item, inMenu));
                tool.Update(item, inMenu);
            }
        }

        /// <summary>Builds the strips of the toolbars into their dock areas and the context menus,
        /// once the container exists on screen (so a designer's many additions build once).</summary>
        internal void Rebuild()
        {
            if (initializing) return;
            if (container != null && !container.IsHandleCreated)
            {
                if (!deferred)
                {
                    deferred = true;
                    container.HandleCreated += (s, e) =>
                    {
                        deferred = false;
                        Rebuild();
                    };
                }
                return;
            }
            items.Clear();
            foreach (DockedPosition pos in new[] { DockedPosition.Top, DockedPosition.Bottom, DockedPosition.Left, DockedPosition.Right })
            {
                List<UltraToolbar> bars = Toolbars.Where(t => t.Visible && t.DockedPosition == pos)
                    .OrderBy(t => t.DockedRow).ThenBy(t => t.DockedColumn).ToList();
                UltraToolbarsDockArea area = DockAreas.FirstOrDefault(a => a.DockedPosition == pos && !a.IsDisposed);
                if (area == null && bars.Count > 0 && container != null)
                {
                    area = new UltraToolbarsDockArea { DockedPosition = pos, ToolbarsManager = this };
                    container.Controls.Add(area);
                }
                if (area == null) continue;
                List<ToolStrip> strips = new List<ToolStrip>();
                // Each visible toolbar becomes its own strip, stacked as a separate row in the
                // dock area. DockedRow and DockedColumn only set the order of those strips, so
                // toolbars that share a row are not placed side by side as the Infragistics
                // manager places them.
                foreach (UltraToolbar bar in bars)
                {
                    bool menuBar = bar.Tools.Count > 0 && bar.Tools.All(t => t is PopupMenuTool);
                    ToolStrip strip = menuBar ? (ToolStrip)new MenuBarStrip() : new ToolBarStrip { GripStyle = ToolStripGripStyle.Hidden };
                    strip.Text = bar.Text;
                    strip.ImageScalingSize = ImageSizeSmall.IsEmpty ? new Size(16, 16) : ImageSizeSmall;
                    AddItems(strip.Items, bar.Tools, menuBar);
                    strips.Add(strip);
                }
                area.Show(strips);
            }
            foreach (KeyValuePair<Control, string> cm in contextMenus)
            {
                PopupMenuTool popup = Tools[cm.Value] as PopupMenuTool;
                if (popup == null) continue;
                ContextMenuStrip menu = new ContextMenuStrip();
                AddItems(menu.Items, popup.Tools, true);
                cm.Key.ContextMenuStrip = menu;
            }
            HookShortcuts();
        }

        /// <summary>As on Windows, a bar takes a tool's mnemonic only with Alt held or when it has the focus
        /// (Mono's strips take a letter typed without Alt).</summary>
        private static bool TakesMnemonic(Control strip) { return (Control.ModifierKeys & Keys.Alt) != 0 || strip.ContainsFocus; }

        private class ToolBarStrip : ToolStrip
        {
            protected override bool ProcessMnemonic(char charCode) { return TakesMnemonic(this) && base.ProcessMnemonic(charCode); }
        }

        private class MenuBarStrip : MenuStrip
        {
            protected override bool ProcessMnemonic(char charCode) { return TakesMnemonic(this) && base.ProcessMnemonic(charCode); }
        }

        private void HookShortcuts()
        {
            Form form = container as Form ?? container?.FindForm();
            if (form == null || form == keyForm) return;
            keyForm = form;
            form.KeyPreview = true;
            form.KeyDown += (s, e) =>
            {
                ToolBase tool = Tools.FirstOrDefault(t => t.SharedProps.Shortcut != Shortcut.None && (Keys)t.SharedProps.Shortcut == e.KeyData);
                if (tool != null && tool.SharedProps.Enabled)
                {
                    e.Handled = true;
                    tool.PerformClick();
                }
            };
        }
    }
}
