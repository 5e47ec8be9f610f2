// Stand-in for Infragistics.Win.UltraWinMaskedEdit.MaskMode: which characters of a masked text are kept.
namespace Infragistics.Win.UltraWinMaskedEdit
{
    public enum MaskMode { Raw }
}
