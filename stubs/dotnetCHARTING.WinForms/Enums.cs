// Stand-in for dotnetCHARTING's enumerations: the members the program names. Where the program
// also passes a raw number for a member, that number is the member's value.
namespace dotnetCHARTING.WinForms
{
    /// <summary>
    /// Default follows Seven and so has the value 8; 6 has no member here, so a raw 6 casts to an
    /// unnamed value.
    /// </summary>
    public enum ShadingEffectMode { None = 0, One = 1, Two = 2, Three = 3, Four = 4, Five = 5, Seven = 7, Default }

    public enum BoxCorner { Square, Cut, Round }

    public enum ShapeType { Default, Auto, None, Square, Rectangle, Box, ColorSample }

    public enum LabelType { Default, Auto, Regular, Normal, Text, Name, Major, Pane, Picture, Dynamic, FreeForm }

    public enum TimeInterval { Default, Auto, Automatic, Minutes, Years }

    public enum GaugeNeedleType { Default, Auto, One, Needle, Linear, Simple, Triangle, Style2, ReverseArrow, Sword }

    public enum GaugeLabelMode { Default, Auto, Tick, Localized, LabelMarker, Inside, Circular, Horizontal }

    public enum GaugeType { Gauge, Large, Small, Digital, Meter, Radial, Range, Value, AutomaticLabels, Cylinder_Fill, Thermometer_Fill }

    public enum ChartType { Combo, Gauges }

    public enum LegendBoxPosition { BestAuto, Top, TopLeft, TopRight, RightTop, BottomRight }

    public enum TitleBoxPosition { Top, Bottom, LeftTop, FullTop, FullBottom, FullWidth, FullWithoutAxes }

    public enum LabelAlignment { Auto, Center, Far, Floating, ContourRadial }

    public enum ImageFormat { Png = 0, Bitmap = 1, Jpg = 2 }

    public enum Scale { Normal }

    public enum Palette { Pastel }

    public enum SeriesType { Spline }
}
