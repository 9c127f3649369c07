// Stand-in for Infragistics.Win: the appearance, UI element and creation-filter types that the
// designer files and Modul_Button_Filter.vb use. Appearances are plain property bags that the
// controls of this stand-in map onto their Windows Forms base where it has the same setting.
using System.Collections.ObjectModel;
using System.Drawing;

namespace Infragistics.Win
{
    public enum DefaultableBoolean { Default, True, False }
    public enum UIElementButtonStyle { Default, Button, Button3D, Flat, Borderless, Office2007RibbonButton = 20 }
    public enum UIElementBorderStyle { Default, None, Solid, Dashed, Dotted, Inset, Raised, InsetSoft, RaisedSoft, Rounded1 }
    public enum ToolTipDisplayStyle { Default, Standard, BalloonTip, Office2007, Borland2005 }
    public enum ToolTipImage { Default, None, Info, Warning, Error }

    public class FontData
    {
        public string BoldAsString { get; set; }
        public float SizeInPoints { get; set; }
    }

    public class Appearance
    {
        private readonly FontData fontData = new FontData();
        public Color BackColor { get; set; }
        public Color ForeColor { get; set; }
        /// <summary>An Image, or the key or index of an image in the owner's image list.</summary>
        public object Image { get; set; }
        public FontData FontData { get { return fontData; } }
    }

    public abstract class UIElement
    {
        private readonly UIElementsCollection childElements = new UIElementsCollection();
        public UIElement Parent { get; protected set; }
        public UIElementsCollection ChildElements { get { return childElements; } }
    }

    public class UIElementsCollection : Collection<UIElement> { }

    public interface IUIElementCreationFilter
    {
        void AfterCreateChildElements(UIElement parent);
        bool BeforeCreateChildElements(UIElement parent);
    }
}

namespace Infragistics.Win.UltraWinTabs
{
    public enum TabLayoutStyle { SingleRowAutoSize, SingleRowFixed, SingleRowSizeToFit, MultiRowAutoSize, MultiRowFixed, MultiRowSizeToFit }
    public enum TabCloseButtonLocation { Default, None, HeaderArea, Tab }
}
