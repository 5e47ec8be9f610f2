// Stand-in for Infragistics.Win.Misc.UltraLabel and UltraButton: a label that shows its appearance's colours,
// image and alignment, and a plain button.
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.Misc
{
    public class UltraLabel : Label
    {
        private Infragistics.Win.Appearance appearance;

        public bool UseAppStyling { get; set; }

        public Infragistics.Win.Appearance Appearance
        {
            get { return appearance; }
            set
            {
                // The colours, image and alignment are copied only at the moment an appearance is
                // assigned; the library's label also follows later changes made to that
                // appearance.
                appearance = value;
                if (value == null) return;
                if (!value.BackColor.IsEmpty) BackColor = value.BackColor;
                if (!value.ForeColor.IsEmpty) ForeColor = value.ForeColor;
                if (value.Image is Image img) Image = img;
                int col = value.TextHAlign == HAlign.Center ? 1 : value.TextHAlign == HAlign.Right ? 2 : 0;
                int row = value.TextVAlign == VAlign.Middle ? 1 : value.TextVAlign == VAlign.Bottom ? 2 : 0;
                TextAlign = (ContentAlignment)(1 << (row * 4 + col));
            }
        }
    }

    public class UltraButton : Button
    {
    }
}
