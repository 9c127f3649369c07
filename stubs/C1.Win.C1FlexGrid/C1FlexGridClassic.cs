// Stand-in for ComponentOne's C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, built on DataGridView:
// the fixed rows and columns are the first rows and columns of the sheet, as in the original grid,
// so TextMatrix(0, c) is the header cell of column c.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using C1.Win.C1FlexGrid.Util.BaseControls;

namespace C1.Win.C1FlexGrid.Classic
{
    public class C1FlexGridClassic : DataGridView
    {
        private int _fixedRows = 1;
        private int _fixedCols = 1;
        private Color _backColorBkg = SystemColors.AppWorkspace;
        private BorderStyleEnum _borderStyle = BorderStyleEnum.Fixed3D;
        private readonly Dictionary<int, AlignmentSettings> _colAlignment = new Dictionary<int, AlignmentSettings>();
        private readonly Dictionary<int, AlignmentSettings> _fixedAlignment = new Dictionary<int, AlignmentSettings>();

        public C1FlexGridClassic()
        {
            ColumnHeadersVisible = false;
            RowHeadersVisible = false;
            AllowUserToAddRows = false;
            AllowUserToDeleteRows = false;
            AllowUserToResizeRows = false;
            ReadOnly = true;
            MultiSelect = false;
            TextMatrix = new CellTexts(this);
            ColWidth = new IndexedValues<int>(get_ColWidth, set_ColWidth);
            ColAlignment = new IndexedValues<AlignmentSettings>(c => Alignment(_colAlignment, c), (c, v) => { _colAlignment[c] = v; Invalidate(); });
            FixedAlignment = new IndexedValues<AlignmentSettings>(c => Alignment(_fixedAlignment, c), (c, v) => { _fixedAlignment[c] = v; Invalidate(); });
            RowHeight = new IndexedValues<int>(r => base.Rows[r].Height, (r, v) => base.Rows[r].Height = v);
        }

        /// <summary>Raised when the selected row or cell changes.</summary>
        public event EventHandler SelChange;

        /// <summary>Number of rows, fixed rows included.</summary>
        public new int Rows
        {
            get { return base.RowCount; }
            set
            {
                if (value > 0 && ColumnCount == 0) ColumnCount = 1;
                base.RowCount = value;
                ApplyFixed();
            }
        }

        /// <summary>Number of columns, fixed columns included.</summary>
        public int Cols
        {
            get { return ColumnCount; }
            set
            {
                ColumnCount = value;
                ApplyFixed();
            }
        }

        public int FixedRows
        {
            get { return _fixedRows; }
            set { _fixedRows = value; ApplyFixed(); }
        }

        public int FixedCols
        {
            get { return _fixedCols; }
            set { _fixedCols = value; ApplyFixed(); }
        }

        /// <summary>The row of the cursor, -1 when there is none.</summary>
        public int Row
        {
            get { return CurrentCell == null ? -1 : CurrentCell.RowIndex; }
            set
            {
                if (value < 0) { CurrentCell = null; return; }
                int column = CurrentCell != null ? CurrentCell.ColumnIndex : 0;
                while (column < ColumnCount && !Columns[column].Visible) column++;
                if (column >= ColumnCount) column = 0;
                CurrentCell = base.Rows[value].Cells[column];
            }
        }

        /// <summary>The row at the other end of the selection; rows are selected one at a time.</summary>
        public int RowSel
        {
            // Unlike the library's grid, where RowSel can be set and can differ from Row to span a
            // range, this stub has no setter and RowSel always equals Row.
            get { return Row; }
        }

        public CellTexts TextMatrix { get; }

        public string get_TextMatrix(int row, int col)
        {
            return TextMatrix[row, col];
        }

        public void set_TextMatrix(int row, int col, string value)
        {
            TextMatrix[row, col] = value;
        }

        /// <summary>Column widths in pixels; a width of 0 hides the column.</summary>
        public IndexedValues<int> ColWidth { get; }

        public int get_ColWidth(int col)
        {
            return Columns[col].Visible ? Columns[col].Width : 0;
        }

        public void set_ColWidth(int col, int value)
        {
            Columns[col].Visible = value > 0;
            if (value > 0) Columns[col].Width = value;
        }

        public IndexedValues<AlignmentSettings> ColAlignment { get; }

        public IndexedValues<AlignmentSettings> FixedAlignment { get; }

        public new SelModeSettings SelectionMode
        {
            get { return base.SelectionMode == DataGridViewSelectionMode.FullRowSelect ? SelModeSettings.flexSelectionByRow : SelModeSettings.flexSelectionFree; }
            set { base.SelectionMode = value == SelModeSettings.flexSelectionByRow ? DataGridViewSelectionMode.FullRowSelect : DataGridViewSelectionMode.CellSelect; }
        }

        public new BorderStyleEnum BorderStyle
        {
            get { return _borderStyle; }
            set
            {
                _borderStyle = value;
                base.BorderStyle = value == BorderStyleEnum.None ? System.Windows.Forms.BorderStyle.None
                    : value == BorderStyleEnum.FixedSingle ? System.Windows.Forms.BorderStyle.FixedSingle
                    : System.Windows.Forms.BorderStyle.Fixed3D;
            }
        }

        /// <summary>Colour of the area outside the cells; a colour that is not opaque leaves the control's own.</summary>
        public Color BackColorBkg
        {
            get { return _backColorBkg; }
            set
            {
                _backColorBkg = value;
                if (value.A == 255) BackgroundColor = value;
            }
        }

        public Color BackColorFixed { get; set; } = SystemColors.Control;

        /// <summary>
        /// GridColorFixed, SheetBorder, TreeColor, GridLinesFixed, AllowSorting, ShowSort,
        /// Ellipsis, OutlineCol, the node pictures and RowHeightMax are only stored in this stub
        /// and change nothing on screen. The library's grid draws, sorts or sizes by them.
        /// </summary>
        public Color GridColorFixed { get; set; } = SystemColors.ControlDark;

        public Color SheetBorder { get; set; }

        public Color TreeColor { get; set; }

        public GridStyleSettings GridLinesFixed { get; set; }

        public FocusRectEnum FocusRect { get; set; }

        public HighLightEnum HighLight { get; set; }

        public AllowSortingEnum AllowSorting { get; set; }

        public bool ShowSort { get; set; }

        public ShowSortPositionEnum ShowSortPosition { get; set; }

        public ShowThemedHeadersEnum ShowThemedHeaders { get; set; }

        public EllipsisSettings Ellipsis { get; set; }

        public int OutlineCol { get; set; }

        public Image NodeOpenPicture { get; set; }

        public Image NodeClosedPicture { get; set; }

        /// <summary>Column layout as the designer wrote it; kept, not read.</summary>
        public string ColumnInfo { get; set; }

        /// <summary>Cell styles as the designer wrote them; kept, not read.</summary>
        public string StyleInfo { get; set; }

        public int RowHeightMin
        {
            get { return RowTemplate.MinimumHeight; }
            set
            {
                RowTemplate.MinimumHeight = value;
                foreach (DataGridViewRow row in base.Rows) row.MinimumHeight = value;
            }
        }

        public int RowHeightMax { get; set; }

        /// <summary>Row heights in pixels.</summary>
        public IndexedValues<int> RowHeight { get; }

        /// <summary>A picture of the grid as it is shown.</summary>
        public Image Picture
        {
            get
            {
                var picture = new Bitmap(Math.Max(Width, 1), Math.Max(Height, 1));
                DrawToBitmap(picture, new Rectangle(0, 0, picture.Width, picture.Height));
                return picture;
            }
        }

        /// <summary>Empties every cell; rows and columns stay.</summary>
        public void Clear()
        {
            foreach (DataGridViewRow row in base.Rows)
                foreach (DataGridViewCell cell in row.Cells) cell.Value = null;
        }

        protected override bool ShowFocusCues
        {
            get { return FocusRect != FocusRectEnum.None && base.ShowFocusCues; }
        }

        protected override void OnSelectionChanged(EventArgs e)
        {
            base.OnSelectionChanged(e);
            SelChange?.Invoke(this, e);
        }

        // The fixed rows are headers: the cursor goes to the first row below them, and a click
        // on them does not move it.
        protected override bool SetCurrentCellAddressCore(int columnIndex, int rowIndex, bool setAnchorCellAddress, bool validateCurrentCell, bool throughMouseClick)
        {
            if (rowIndex >= 0 && rowIndex < _fixedRows && _fixedRows < base.RowCount) rowIndex = _fixedRows;
            return base.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick);
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            int row = HitTest(e.X, e.Y).RowIndex;
            if (row >= 0 && row < _fixedRows) return;
            base.OnMouseDown(e);
        }

        protected override void OnCellFormatting(DataGridViewCellFormattingEventArgs e)
        {
            base.OnCellFormatting(e);
            bool isFixed = e.RowIndex < _fixedRows || e.ColumnIndex < _fixedCols;
            e.CellStyle.Alignment = ContentAlignment(isFixed ? _fixedAlignment : _colAlignment, e.ColumnIndex);
            if (isFixed) e.CellStyle.BackColor = BackColorFixed;
            if (isFixed || HighLight == HighLightEnum.Never)
            {
                e.CellStyle.SelectionBackColor = e.CellStyle.BackColor;
                e.CellStyle.SelectionForeColor = e.CellStyle.ForeColor;
            }
        }

        private void ApplyFixed()
        {
            for (int r = 0; r < base.RowCount; r++) base.Rows[r].Frozen = r < _fixedRows;
            for (int c = 0; c < ColumnCount; c++) Columns[c].Frozen = c < _fixedCols;
        }

        private static AlignmentSettings Alignment(Dictionary<int, AlignmentSettings> settings, int col)
        {
            AlignmentSettings value;
            // A column with no alignment set gets value 1, which is left and centre by the rule on
            // AlignmentSettings. The library's default is general alignment, which puts numbers on
            // the right.
            return settings.TryGetValue(col, out value) ? value : (AlignmentSettings)1;
        }

        private static DataGridViewContentAlignment ContentAlignment(Dictionary<int, AlignmentSettings> settings, int col)
        {
            int value = (int)Alignment(settings, col);
            int horizontal = value / 3, vertical = value % 3;
            // DataGridViewContentAlignment: TopLeft 1, TopCenter 2, TopRight 4, then MiddleX = TopX * 16, BottomX = TopX * 256.
            return (DataGridViewContentAlignment)((1 << horizontal) << (4 * vertical));
        }
    }

    /// <summary>The cell texts of a grid, by row and column.</summary>
    public class CellTexts
    {
        private readonly DataGridView _grid;

        internal CellTexts(DataGridView grid)
        {
            _grid = grid;
        }

        public string this[int row, int col]
        {
            get { return Convert.ToString(_grid.Rows[row].Cells[col].Value); }
            set { _grid.Rows[row].Cells[col].Value = value; }
        }
    }

    /// <summary>One setting per row or per column.</summary>
    public class IndexedValues<T>
    {
        private readonly Func<int, T> _get;
        private readonly Action<int, T> _set;

        internal IndexedValues(Func<int, T> get, Action<int, T> set)
        {
            _get = get;
            _set = set;
        }

        public T this[int index]
        {
            get { return _get(index); }
            set { _set(index, value); }
        }
    }
}
