// Stand-in for Infragistics.Win.UltraWinGrid.CellUIElement: the painted element of one grid cell.
using System.Drawing;

namespace Infragistics.Win.UltraWinGrid
{
    public class CellUIElement : UIElement
    {
        public CellUIElement(Rectangle rect) : base(rect) { }
    }
}
