// Stand-in for DevComponents DotNetBar's style types: the style settings the program's designer
// code gives its DotNetBar controls, kept as plain values.
namespace DevComponents.DotNetBar
{
    public enum eCornerType { Square }

    public enum eDotNetBarStyle { OfficeXP = 0, StyleManagerControlled }

    public enum eCircularProgressType { Dot = 1 }

    public class ElementStyle
    {
        public eCornerType CornerType { get; set; }
    }
}
