// Stand-in for Infragistics.Win draw filters: a grid asks its DrawFilter for the phases it wants
// and calls it while it paints each element.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win
{
    [Flags]
    public enum DrawPhase
    {
        None = 0,
        BeforeDrawElement = 1,
        AfterDrawElement = 2,
        BeforeDrawBorders = 4,
        BeforeDrawFocus = 8,
        BeforeDrawSelectionOverlay = 16
    }

    public enum UIElementBorderStyle { Default, None, Solid, Dotted, RaisedSoft }

    public interface IUIElementDrawFilter
    {
        bool DrawElement(DrawPhase drawPhase, ref UIElementDrawParams drawParams);
        DrawPhase GetPhasesToFilter(ref UIElementDrawParams drawParams);
    }

    /// <summary>A painted part of a control, with its bounds.</summary>
    public class UIElement
    {
        public UIElement(Rectangle rect) { Rect = rect; }
        public Rectangle Rect { get; set; }
    }

    /// <summary>What a draw filter gets: the element being painted and the surface to paint on.</summary>
    public struct UIElementDrawParams
    {
        public UIElementDrawParams(UIElement element, Graphics graphics, Color borderColor)
        {
            Element = element;
            Graphics = graphics;
            BorderColor = borderColor;
        }

        public UIElement Element { get; }
        public Graphics Graphics { get; }
        public Color BorderColor { get; }

        public void DrawBorders(UIElementBorderStyle borderStyle, Border3DSide sides, Rectangle rect)
        {
            if (Graphics == null || borderStyle == UIElementBorderStyle.None) return;
            using (var pen = new Pen(BorderColor))
            {
                if (borderStyle == UIElementBorderStyle.Dotted) pen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot;
                if ((sides & Border3DSide.Left) != 0) Graphics.DrawLine(pen, rect.Left, rect.Top, rect.Left, rect.Bottom - 1);
                if ((sides & Border3DSide.Top) != 0) Graphics.DrawLine(pen, rect.Left, rect.Top, rect.Right - 1, rect.Top);
                if ((sides & Border3DSide.Right) != 0) Graphics.DrawLine(pen, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1);
                if ((sides & Border3DSide.Bottom) != 0) Graphics.DrawLine(pen, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1);
            }
        }
    }
}
