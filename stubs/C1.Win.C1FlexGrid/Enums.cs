// Stand-in for ComponentOne's FlexGrid: the settings enums of C1.Win.C1FlexGrid that the
// program's grids are given.
namespace C1.Win.C1FlexGrid
{
    public enum FocusRectEnum { None = 0 }

    public enum AllowSortingEnum { None = 0 }

    public enum ShowSortPositionEnum { None = 0 }

    public enum ShowThemedHeadersEnum { None = 0, Columns = 2 }

    public enum HighLightEnum { Always = 0, Never = 1 }
}

namespace C1.Win.C1FlexGrid.Util.BaseControls
{
    public enum BorderStyleEnum { None = 0, FixedSingle = 1, Fixed3D = 2, XpThemes = 4 }
}

namespace C1.Win.C1FlexGrid.Classic
{
    /// <summary>Cell alignment: value / 3 is left, centre or right; value % 3 is top, centre or bottom.</summary>
    public enum AlignmentSettings { flexAlignCenterCenter = 4, flexAlignRightCenter = 7 }

    public enum SelModeSettings { flexSelectionFree = 0, flexSelectionByRow = 1 }

    public enum GridStyleSettings { flexGridSkipHorz = 7 }

    public enum EllipsisSettings { flexNoEllipsis = 0, flexEllipsisEnd = 1 }
}
