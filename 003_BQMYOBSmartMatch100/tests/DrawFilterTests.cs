using System.Data;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Win;
using Infragistics.Win.UltraWinGrid;
using Xunit;

namespace BQMYOBSmartMatch100.Tests
{
    /// <summary>The two draw filters, as a grid asks them for phases and paints with them.</summary>
    public class DrawFilterTests
    {
        static DrawPhase Phases(IUIElementDrawFilter filter, UIElement element)
        {
            var p = new UIElementDrawParams(element, null, Color.Empty);
            return filter.GetPhasesToFilter(ref p);
        }

        /// <summary>A focused grid of one 100-pixel column and two rows, the first active, painted with the filter.</summary>
        static Bitmap Paint(IUIElementDrawFilter filter, out int rowHeight)
        {
            var table = new DataTable();
            table.Columns.Add("Item");
            table.Rows.Add("Consulting");
            table.Rows.Add("Design");
            using (var form = new Form { ClientSize = new Size(200, 120) })
            {
                var grid = new UltraGrid { Dock = DockStyle.Fill, DrawFilter = filter, DataSource = table };
                grid.DisplayLayout.Bands[0].Columns[0].Width = 100;
                form.Controls.Add(grid);
                form.Show();
                grid.Focus();
                grid.ActiveRow = grid.Rows[0];
                rowHeight = grid.Font.Height + 6;
                var bmp = new Bitmap(grid.Width, grid.Height);
                grid.DrawToBitmap(bmp, new Rectangle(Point.Empty, bmp.Size));
                return bmp;
            }
        }

        [Fact]
        public void NoFocusRect_AsksForTheFocusPhase_AndTheGridDrawsNoFocusRectangle()
        {
            Assert.Equal(DrawPhase.BeforeDrawFocus, Phases(new NoFocusRect(), new CellUIElement(Rectangle.Empty)));
            int h;
            using (var plain = Paint(null, out h))
            using (var filtered = Paint(new NoFocusRect(), out h))
            {
                // The focus rectangle runs one pixel inside the active row (under the header row).
                Assert.True(Marked(plain, h + 1));
                Assert.False(Marked(filtered, h + 1));
            }
        }

        /// <summary>Whether anything but the cell background is drawn along line y of the cell.</summary>
        static bool Marked(Bitmap bmp, int y)
        {
            for (int x = 10; x < 90; x++)
                if (bmp.GetPixel(x, y).ToArgb() != SystemColors.Window.ToArgb()) return true;
            return false;
        }

        [Fact]
        public void NoRowBorders_AsksForCellBordersOnly_AndTheGridDrawsTheRightBorderAlone()
        {
            var filter = new NoRowBorders_DrawFilter();
            Assert.Equal(DrawPhase.BeforeDrawBorders | DrawPhase.AfterDrawElement, Phases(filter, new CellUIElement(Rectangle.Empty)));
            Assert.Equal(DrawPhase.None, Phases(filter, new UIElement(Rectangle.Empty)));
            int h;
            using (var bmp = Paint(filter, out h))
            {
                var line = SystemColors.ControlLight.ToArgb();
                // Second row's cell: x 0-99, y 2h to 3h-1.
                Assert.Equal(line, bmp.GetPixel(99, 2 * h + h / 2).ToArgb());
                Assert.NotEqual(line, bmp.GetPixel(50, 3 * h - 1).ToArgb());
            }
        }
    }
}
