// Stand-in for the shared Infragistics.Win types: appearances, value lists and the common enums.
using System;
using System.Collections.Generic;
using System.Drawing;

namespace Infragistics.Win
{
    public enum DefaultableBoolean { Default, True, False }
    public enum HAlign { Default, Left, Center, Right }
    public enum VAlign { Default, Top, Middle, Bottom }
    public enum Alpha { Default, UseAlphaLevel, Opaque, Transparent }
    public enum GradientStyle { Default, None, Vertical, Horizontal, ForwardDiagonal, BackwardDiagonal, Elliptical, Rectangular, Circular }
    public enum GradientAlignment { Default, Element, Client, Container, Form }
    public enum BackHatchStyle { Default, None, NarrowHorizontal }
    public enum ImageBackgroundStyle { Default, Centered, Stretched, Tiled }
    public enum TextTrimming { Default, None, Character, Word, EllipsisCharacter, EllipsisWord, EllipsisPath }
    public enum HeaderStyle { Default, Standard, WindowsXPCommand, XPThemed }
    public enum EmbeddableElementDisplayStyle { Default, Standard, Office2000, OfficeXP, Office2003, VisualStudio2005, Office2007 }
    public enum AutoCompleteMode { Default, None, Append, Suggest, SuggestAppend }
    public enum DropDownStyle { Default, DropDown, DropDownList }
    public enum EditCheckStyle { Default, Check, Custom }
    public enum TextPlacement { Default, Left, RightOfImage, BelowImage, LeftOfImage, RightOrBelow, TextBottom }
    public enum ValueListDisplayStyle { Default, DisplayText, DataValue, Picture, DisplayTextAndPicture, PictureAndDisplayText }

    /// <summary>Font settings of an appearance; kept as values.</summary>
    public class FontData
    {
        public string Name { get; set; }
        public float SizeInPoints { get; set; }
        public DefaultableBoolean Bold { get; set; }

        private Font baseFont, font;

        /// <summary>The font these settings give, starting from a base font (kept until the base changes).</summary>
        internal Font Apply(Font from)
        {
            var f = from ?? SystemFonts.DefaultFont;
            var name = string.IsNullOrEmpty(Name) || Name == "default" ? f.FontFamily.Name : Name;
            var style = Bold == DefaultableBoolean.True ? f.Style | FontStyle.Bold : f.Style;
            if (name == f.FontFamily.Name && SizeInPoints <= 0 && style == f.Style) return f;
            if (font == null || baseFont != f || font.Name != name || font.Style != style)
            {
                baseFont = f;
                font = new Font(name, SizeInPoints > 0 ? SizeInPoints : f.SizeInPoints, style);
            }
            return font;
        }

        internal bool IsSet => !string.IsNullOrEmpty(Name) || SizeInPoints > 0 || Bold != DefaultableBoolean.Default;
    }

    /// <summary>How an element looks; the controls use colours, font, alignment and image when painting.</summary>
    public class Appearance
    {
        public Appearance() { }
        public Color BackColor { get; set; }
        public Color BackColor2 { get; set; }
        public Color BackColorDisabled { get; set; }
        public Alpha BackColorAlpha { get; set; }
        public GradientStyle BackGradientStyle { get; set; }
        public GradientAlignment BackGradientAlignment { get; set; }
        public BackHatchStyle BackHatchStyle { get; set; }
        public Color BorderColor { get; set; }
        public Color ForeColor { get; set; }
        public FontData FontData { get; } = new FontData();
        public object Image { get; set; }
        public Image ImageBackground { get; set; }
        public ImageBackgroundStyle ImageBackgroundStyle { get; set; }
        public HAlign ImageHAlign { get; set; }
        public VAlign ImageVAlign { get; set; }
        public HAlign TextHAlign { get; set; }

        /// <summary>Whether anything the controls paint with is set, so an unset band appearance defers to the layout's.</summary>
        internal bool IsSet => !BackColor.IsEmpty || !ForeColor.IsEmpty || FontData.IsSet || TextHAlign != HAlign.Default;
        internal VAlign TextVAlign { get; set; }
        public TextTrimming TextTrimming { get; set; }
        public Alpha ThemedElementAlpha { get; set; }

        public string TextHAlignAsString
        {
            get { return TextHAlign.ToString(); }
            set { TextHAlign = (HAlign)Enum.Parse(typeof(HAlign), value, true); }
        }

        public string TextVAlignAsString
        {
            get { return TextVAlign.ToString(); }
            set { TextVAlign = (VAlign)Enum.Parse(typeof(VAlign), value, true); }
        }
    }

    /// <summary>One choice of a value list: the stored value and the text shown for it.</summary>
    public class ValueListItem
    {
        public ValueListItem() { }
        internal ValueListItem(object dataValue, string displayText) { DataValue = dataValue; DisplayText = displayText; }
        public object DataValue { get; set; }
        public string DisplayText { get; set; }
        public Appearance Appearance { get; set; } = new Appearance();
        public override string ToString() { return string.IsNullOrEmpty(DisplayText) ? Convert.ToString(DataValue) : DisplayText; }
    }

    public class ValueListItemsCollection : List<ValueListItem>
    {
        public ValueListItem Add(object dataValue)
        {
            var item = dataValue as ValueListItem ?? new ValueListItem(dataValue, null);
            base.Add(item);
            return item;
        }

        /// <summary>The item whose data value equals the given value, or null.</summary>
        internal ValueListItem FindByValue(object dataValue)
        {
            return Find(i => Equals(Convert.ToString(i.DataValue), Convert.ToString(dataValue)));
        }
    }

    /// <summary>A list of value/text choices, shown by grid cells and combo tools.</summary>
    public class ValueList : IValueList
    {
        public ValueList() { }
        public ValueList(int contextId) { }
        public string Key { get; set; }
        public ValueListDisplayStyle DisplayStyle { get; set; }
        public ValueListItemsCollection ValueListItems { get; } = new ValueListItemsCollection();
        string IValueList.GetText(object dataValue) => ValueListItems.FindByValue(dataValue)?.ToString();
        IEnumerable<ValueListItem> IValueList.Items => ValueListItems;
    }
}

namespace Infragistics.Win
{
    /// <summary>A source of display texts for data values (a value list or a drop-down combo).</summary>
    public interface IValueList
    {
        /// <summary>The text shown for a data value, or null when the list does not hold it.</summary>
        string GetText(object dataValue);

        /// <summary>The choices, for an editor that picks one.</summary>
        IEnumerable<ValueListItem> Items { get; }
    }
}
