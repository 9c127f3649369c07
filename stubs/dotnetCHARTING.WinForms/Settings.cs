// Stand-in for dotnetCHARTING's appearance settings: the chart objects' style properties the
// program sets, kept as plain values. Object-valued settings are created on first use.
using System;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace dotnetCHARTING.WinForms
{
    /// <summary>
    /// The stub chart, which draws only text, reads none of these axis settings; in dotnetCHARTING
    /// they scale and label the drawn axis.
    /// </summary>
    public class Axis
    {
        public AxisTick DefaultTick { get => field ??= new AxisTick(); set; }
        public string FormatString { get; set; }
        public GaugeLabelMode GaugeLabelMode { get; set; }
        public GaugeNeedleType GaugeNeedleType { get; set; }
        public double Interval { get; set; }
        public Label Label { get => field ??= new Label(); set; }
        public object LabelMarker { get; set; }
        public AxisMarkerCollection Markers { get => field ??= new AxisMarkerCollection(); set; }
        public double Maximum { get; set; }
        public TimeIntervalAdvanced MinorTimeIntervalAdvanced { get => field ??= new TimeIntervalAdvanced(); set; }
        public Scale Scale { get; set; }
        public ScaleRange ScaleRange { get => field ??= new ScaleRange(); set; }
        public int SmartScaleBreakLimit { get; set; }
        public Line TickLabelSeparatorLine { get => field ??= new Line(); set; }
        public TimeInterval TimeInterval { get; set; }
        public TimeIntervalAdvanced TimeIntervalAdvanced { get => field ??= new TimeIntervalAdvanced(); set; }
        public AxisTick ZeroTick { get => field ??= new AxisTick(); set; }
    }

    public partial class AxisMarker
    {
        public Color Color { get; set; }
        public Label Label { get => field ??= new Label(); set; }
        public object ValueHigh { get; set; }
        public object ValueLow { get; set; }
    }

    public class AxisTick
    {
        public Line GridLine { get => field ??= new Line(); set; }
        public Line Line { get => field ??= new Line(); set; }
    }

    public class Background
    {
        public Color Color { get; set; }
        public ShadingEffectMode ShadingEffectMode { get; set; }
    }

    public class Box
    {
        public Background Background { get => field ??= new Background(); set; }
        public BoxCorner CornerBottomRight { get; set; }
        public BoxCorner CornerTopLeft { get; set; }
        public BoxCorner CornerTopRight { get; set; }
        public Background HeaderBackground { get => field ??= new Background(); set; }
        public Label HeaderLabel { get => field ??= new Label(); set; }
        public Line InteriorLine { get => field ??= new Line(); set; }
        public Label Label { get => field ??= new Label(); set; }
        public Line Line { get => field ??= new Line(); set; }
        public int Padding { get; set; }
        public object Position { get; set; }
        public Shadow Shadow { get => field ??= new Shadow(); set; }
        public bool Visible { get; set; }
    }

    public partial class Chart
    {
        /// <summary>
        /// Of these chart settings only FileName, ImageFormat and TempDirectory are read, by
        /// FileManager.SaveImage; palette, shading, 3D and the rest leave the text picture
        /// unchanged, where dotnetCHARTING draws the chart with them.
        /// </summary>
        public string Application { get; set; }
        public string ApplicationDNC { get; set; }
        public Background Background { get => field ??= new Background(); set; }
        public ChartArea ChartArea { get => field ??= new ChartArea(); set; }
        public object DataGrid { get; set; }
        public bool Debug { get; set; }
        public Axis DefaultAxis { get => field ??= new Axis(); set; }
        public string DefaultCultureName { get; set; }
        public Element DefaultElement { get => field ??= new Element(); set; }
        public Series DefaultSeries { get => field ??= new Series(); set; }
        public Shadow DefaultShadow { get => field ??= new Shadow(); set; }
        public int Depth { get; set; }
        public string FileName { get; set; }
        public int FunnelNozzleWidthPercentage { get; set; }
        public ImageFormat ImageFormat { get; set; }
        public LegendBox LegendBox { get => field ??= new LegendBox(); set; }
        public Label NoDataLabel { get => field ??= new Label(); set; }
        public Color[] Palette { get; set; }
        public Palette PaletteName { get; set; }
        public ShadingEffectMode ShadingEffectMode { get; set; }
        public Line SmartLabelLine { get => field ??= new Line(); set; }
        public int SpacingPercentageNested { get; set; }
        public DateTime StartDateOfYear { get; set; }
        public string TempDirectory { get; set; }
        public Box TitleBox { get => field ??= new Box(); set; }
        public string ToolTipTemplate { get; set; }
        public ChartType Type { get; set; }
        public bool Use3D { get; set; }
        public ChartArea VolumeArea { get => field ??= new ChartArea(); set; }
        public Axis XAxis { get => field ??= new Axis(); set; }
        public Axis YAxis { get => field ??= new Axis(); set; }
    }

    public class ChartArea
    {
        public Background Background { get => field ??= new Background(); set; }
        public BoxCorner CornerTopLeft { get; set; }
        public Element DefaultElement { get => field ??= new Element(); set; }
        public Line InteriorLine { get => field ??= new Line(); set; }
        public Label Label { get => field ??= new Label(); set; }
        public LegendBox LegendBox { get => field ??= new LegendBox(); set; }
        public Line Line { get => field ??= new Line(); set; }
        public Shadow Shadow { get => field ??= new Shadow(); set; }
        public DateTime StartDateOfYear { get; set; }
        public Box TitleBox { get => field ??= new Box(); set; }
        public Axis XAxis { get => field ??= new Axis(); set; }
        public Axis YAxis { get => field ??= new Axis(); set; }
    }

    public partial class Element
    {
        /// <summary>
        /// The chart's text shows only an element's Name and YValue; colour, marker, labels and
        /// tooltip set here are never shown.
        /// </summary>
        public Color Color { get; set; }
        public SubValue DefaultSubValue { get => field ??= new SubValue(); set; }
        public Hotspot Hotspot { get => field ??= new Hotspot(); set; }
        public LegendEntry LegendEntry { get => field ??= new LegendEntry(); set; }
        public ElementMarker Marker { get => field ??= new ElementMarker(); set; }
        public Line Outline { get => field ??= new Line(); set; }
        public ShapeType ShapeType { get; set; }
        public bool ShowValue { get; set; }
        public SmartLabel SmartLabel { get => field ??= new SmartLabel(); set; }
        public string ToolTip { get; set; }
        public int Transparency { get; set; }
        public AxisTick XAxisTick { get => field ??= new AxisTick(); set; }
        public AxisTick YAxisTick { get => field ??= new AxisTick(); set; }
    }

    public class ElementMarker
    {
        public bool Visible { get; set; }
    }

    /// <summary>
    /// Empty here, so nothing can be set on a hotspot, unlike dotnetCHARTING's Hotspot, which
    /// carries tooltip and link data.
    /// </summary>
    public class Hotspot
    {
    }

    public class Label
    {
        public StringAlignment Alignment { get; set; }
        public Color Color { get; set; }
        public Font Font { get; set; }
        public Color GlowColor { get; set; }
        public Hotspot Hotspot { get => field ??= new Hotspot(); set; }
        public Shadow Shadow { get => field ??= new Shadow(); set; }
        public string Text { get; set; }
        public Truncation Truncation { get => field ??= new Truncation(); set; }
        public LabelType Type { get; set; }
    }

    public class LegendBox : Box
    {
        public LegendEntry DefaultEntry { get => field ??= new LegendEntry(); set; }
        public LegendEntry HeaderEntry { get => field ??= new LegendEntry(); set; }
        public Label LabelStyle { get => field ??= new Label(); set; }
        public string Template { get; set; }
    }

    public class LegendEntry
    {
        public Background Background { get => field ??= new Background(); set; }
        public Line DividerLine { get => field ??= new Line(); set; }
        public Hotspot Hotspot { get => field ??= new Hotspot(); set; }
        public Label LabelStyle { get => field ??= new Label(); set; }
        public string Name { get; set; }
        public ShapeType ShapeType { get; set; }
        public int SortOrder { get; set; }
        public string Value { get; set; }
        public bool Visible { get; set; }
    }

    public class Line
    {
        public Color Color { get; set; }
        public DashStyle DashStyle { get; set; }
        public int Length { get; set; }
        public int Width { get; set; }
    }

    /// <summary>
    /// Empty here, so no axis gets a range from it; dotnetCHARTING's ScaleRange holds the low and
    /// high axis values.
    /// </summary>
    public class ScaleRange
    {
    }

    public partial class Series
    {
        /// <summary>
        /// A series shows only its name and elements; the gauge, spline and line settings kept here
        /// change nothing on screen or in saved images.
        /// </summary>
        public Background Background { get => field ??= new Background(); set; }
        public Element DefaultElement { get => field ??= new Element(); set; }
        public Box GaugeBorderBox { get => field ??= new Box(); set; }
        public GaugeType GaugeType { get; set; }
        public Line Line { get => field ??= new Line(); set; }
        public int SplineTensionPercent { get; set; }
        public SeriesType Type { get; set; }
        public Axis YAxis { get => field ??= new Axis(); set; }
    }

    public class Shadow
    {
        public Color Color { get; set; }
    }

    public class SmartLabel : Label
    {
        public new LabelAlignment Alignment { get; set; }
        public Line Line { get => field ??= new Line(); set; }
    }

    public class SubValue
    {
        public Line Line { get => field ??= new Line(); set; }
        public string Name { get; set; }
    }

    public class TimeIntervalAdvanced
    {
        public DateTime Start { get; set; }
        public TimeSpan TimeSpan { get; set; }
    }

    public class Truncation
    {
    }
}
