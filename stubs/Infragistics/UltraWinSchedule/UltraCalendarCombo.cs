// Stand-in for Infragistics.Win.UltraWinSchedule.UltraCalendarCombo: a date drop-down (the date editor of UltraWinEditors).
using Infragistics.Win.UltraWinEditors;

namespace Infragistics.Win.UltraWinSchedule
{
    public class UltraCalendarCombo : UltraDateTimeEditor
    {
        public int NonAutoSizeHeight
        {
            get { return Height; }
            set { Height = value; }
        }

        public bool SpinButtonsVisible { get; set; }
    }
}
