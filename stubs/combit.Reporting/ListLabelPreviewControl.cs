// Stand-in for combit List & Label's preview control: shows a print job's output file (the plain
// text the ListLabel stand-in writes) in a read-only text box and counts its pages.
using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace combit.Reporting
{
    public class ListLabelPreviewControl : TextBox
    {
        private string fileName;

        public ListLabelPreviewControl()
        {
            Multiline = true;
            ReadOnly = true;
            ScrollBars = ScrollBars.Both;
            WordWrap = false;
            Font = new Font(FontFamily.GenericMonospace, 9f);
        }

        public ListLabelPreviewControl(IContainer container) : this() { container?.Add(this); }

        /// <summary>
        /// These preview options are only stored: the text box shows no toolbar, thumbnails or
        /// slideshow, while List &amp; Label's control uses them to shape its preview window.
        /// </summary>
        public PreviewToolbarButtons ToolbarButtons { get; } = new PreviewToolbarButtons();
        public bool AllowRbuttonUsage { get; set; }
        public int CurrentPage { get; set; }
        public bool ForceReadOnly { get; set; }
        public bool ShowThumbnails { get; set; }
        public bool ShowToolbar { get; set; }
        public bool ShowUnprintableArea { get; set; }
        public bool SlideshowMode { get; set; }

        public int PageCount { get; private set; }

        /// <summary>Loading a file shows its text, with a rule between pages.</summary>
        public string FileName
        {
            get { return fileName; }
            set
            {
                string content = File.ReadAllText(value);
                fileName = value;
                // Pages are counted by page-end marks, so text after the last mark adds no page:
                // "A\fB\f" gives 2, "A\fB" gives 1.
                PageCount = content.Split(new[] { ReportText.PageEnd }, StringSplitOptions.None).Length - 1;
                Text = content.Replace(ReportText.PageEnd, new string('-', 60)).Replace("\r\n", "\n").Replace("\n", Environment.NewLine);
            }
        }

        /// <summary>
        /// Saves the shown document as text under a name the user picks. Refused while the
        /// SaveAs button is hidden, as the demo version sets it.
        /// </summary>
        public void SaveAs(string format)
        {
            if (ToolbarButtons.SaveAs == LlButtonState.Hidden || fileName == null) return;
            using (var dialog = new SaveFileDialog())
            {
                dialog.Title = format;
                dialog.Filter = "Text|*.txt";
                dialog.FileName = Path.GetFileNameWithoutExtension(fileName) + ".txt";
                if (dialog.ShowDialog(this) == DialogResult.OK)
                    File.Copy(fileName, dialog.FileName, true);
            }
        }
    }

    public class PreviewToolbarButtons
    {
        public LlButtonState Exit { get; set; }
        public LlButtonState GotoFirst { get; set; }
        public LlButtonState GotoLast { get; set; }
        public LlButtonState GotoNext { get; set; }
        public LlButtonState GotoPrev { get; set; }
        public LlButtonState MouseModeMove { get; set; }
        public LlButtonState MouseModeZoom { get; set; }
        public LlButtonState NextFile { get; set; }
        public LlButtonState PageRange { get; set; }
        public LlButtonState PreviousFile { get; set; }
        public LlButtonState PrintAllPages { get; set; }
        public LlButtonState PrintCurrentPage { get; set; }
        public LlButtonState PrintToFax { get; set; }
        public LlButtonState SaveAs { get; set; }
        public LlButtonState SearchNext { get; set; }
        public LlButtonState SearchOptions { get; set; }
        public LlButtonState SearchStart { get; set; }
        public LlButtonState SearchText { get; set; }
        public LlButtonState SendTo { get; set; }
        public LlButtonState SlideshowMode { get; set; }
        public LlButtonState ZoomCombo { get; set; }
        public LlButtonState ZoomReset { get; set; }
        public LlButtonState ZoomRevert { get; set; }
        public LlButtonState ZoomTimes2 { get; set; }
    }
}
