/*
 * Two Infragistics draw filters that change how elements are painted. The control asks each filter
 * which phases to intercept for an element, then calls DrawElement in those phases, where
 * returning true replaces the default drawing.
 */
using Infragistics.Win;
using Infragistics.Win.UltraWinGrid;

namespace BQMYOBSmartMatch100
{
	internal class NoFocusRect : IUIElementDrawFilter
    {
        public NoFocusRect()
        {
		}
        bool IUIElementDrawFilter.DrawElement(DrawPhase drawPhase, ref UIElementDrawParams drawParams)
        {
            // Returning true suppresses the focus rectangle on every element, since no element
            // type is checked.
            return true;
        }
        DrawPhase IUIElementDrawFilter.GetPhasesToFilter(ref UIElementDrawParams drawParams)
        {
            return DrawPhase.BeforeDrawFocus;
        }
    }

	internal class NoRowBorders_DrawFilter : IUIElementDrawFilter
    {
        public NoRowBorders_DrawFilter()
        {
		}

		bool IUIElementDrawFilter.DrawElement(Infragistics.Win.DrawPhase drawPhase, ref UIElementDrawParams drawParams)
        {
			switch (drawPhase)
			{
                case DrawPhase.BeforeDrawBorders:
                    {
                        return true;        // skip original border drawing
					}

                case DrawPhase.AfterDrawElement:
                    {
                        // The cast holds because only CellUIElement gets these phases.
                        var cellUi = (CellUIElement)drawParams.Element;

                        // Inflate(rect, 0, 1) adds one pixel above and below, so a 20-pixel-high
                        // cell at Y draws its border 22 high from Y-1.
                        drawParams.DrawBorders(
                            UIElementBorderStyle.Solid,
                            System.Windows.Forms.Border3DSide.Right,  // only right border
                            System.Drawing.Rectangle.Inflate(cellUi.Rect, 0, 1) // match original border rows height
                        );
                        return true;
                    }
            }

            // No other phases are requested, so this only keeps default drawing.
            return false;
        }

        DrawPhase IUIElementDrawFilter.GetPhasesToFilter(
            ref UIElementDrawParams drawParams)
        {
            // only intercept where the CellUIElement is the element type
            if (drawParams.Element is CellUIElement)
            {
                return DrawPhase.BeforeDrawBorders | DrawPhase.AfterDrawElement;
            }

            return DrawPhase.None;
        }
    }
}
