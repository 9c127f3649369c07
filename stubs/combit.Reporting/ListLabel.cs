// Stand-in for combit List & Label's ListLabel component (the report engine). It keeps the
// variables and the data source the program hands it; Print and Design write them as plain
// "name=value" lines, one page per call, to the file the program names. It lays out nothing.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;

namespace combit.Reporting
{
    public class ListLabel : Component
    {
        public ListLabel() { }

        public ListLabel(IContainer container) { container?.Add(this); }

        public event EventHandler<AutoDefineNewPageEventArgs> AutoDefineNewPage;

        public VariableCollection Variables { get; } = new VariableCollection();
        public LlCore Core { get; } = new LlCore();
        public Dictionary<string, string> ExportOptions { get; } = new Dictionary<string, string>();
        public DesignerWorkspace DesignerWorkspace { get; } = new DesignerWorkspace();

        public object DataSource { get; set; }
        public string DataMember { get; set; }
        public LlAutoMasterMode AutoMasterMode { get; set; }
        public DataBindingMode DataBindingMode { get; set; }
        public string LicensingInfo { get; set; }
        public ListLabelPreviewControl PreviewControl { get; set; }

        // Designer settings, kept as given.
        public Stream AutoPrinterSettingsStream { get; set; }
        public Stream AutoProjectStream { get; set; }
        public bool DrilldownAvailable { get; set; }
        public int EMFResolution { get; set; }
        public object FileRepository { get; set; }
        public int GenericMaximumRecordCount { get; set; }
        public short LockNextChar { get; set; }
        public int MaxRTFVersion { get; set; }
        public short PhantomSpace { get; set; }
        public bool Printerless { get; set; }
        public LlUnits Unit { get; set; }
        public bool UseHardwareCopiesForLabels { get; set; }
        public bool UseTableSchemaForDesignMode { get; set; }

        public void SetDataBinding(object dataSource, string dataMember)
        {
            DataSource = dataSource;
            DataMember = dataMember;
        }

        public void Print(LlProject projectType, string projectFile)
        {
            Print(null, projectType, projectFile, false, LlPrintMode.Direct, LlBoxType.StandardWait, IntPtr.Zero, "", false, "");
        }

        public void Print(LlProject projectType, string projectFile, bool showFileSelect, LlPrintMode printMode)
        {
            Print(null, projectType, projectFile, showFileSelect, printMode, LlBoxType.StandardWait, IntPtr.Zero, "", false, "");
        }

        public void Print(LlProject projectType, string projectFile, bool showFileSelect, LlPrintMode printMode,
            LlBoxType boxType, string dialogTitle, bool showPrintOptions, string tempPath)
        {
            Print(null, projectType, projectFile, showFileSelect, printMode, boxType, IntPtr.Zero, dialogTitle, showPrintOptions, tempPath);
        }

        /// <summary>
        /// The template (project file) must exist. An export goes to the project file's name with a .txt ending; any other print goes to
        /// the file set by LlOptionString.ExportJobFilename, or to that .txt name when none is set.
        /// </summary>
        public void Print(object userData, LlProject projectType, string projectFile, bool showFileSelect, LlPrintMode printMode,
            LlBoxType boxType, IntPtr parentHandle, string dialogTitle, bool showPrintOptions, string tempPath)
        {
            if (!File.Exists(projectFile)) throw new FileNotFoundException("Die Vorlage fehlt.", projectFile);
            string target = null;
            if ((printMode & LlPrintMode.Export) == 0)
                Core.Options.TryGetValue(LlOptionString.ExportJobFilename, out target);
            if (string.IsNullOrEmpty(target))
                target = Path.ChangeExtension(projectFile, ".txt");
            WritePage(projectFile, target);
        }

        public void Design(object userData, LlProject projectType, string projectFile)
        {
            Design(userData, projectType, projectFile, false);
        }

        /// <summary>There is no designer: the data a template could use is written beside it as text.</summary>
        public void Design(object userData, LlProject projectType, string projectFile, bool showFileSelect)
        {
            WritePage(projectFile, Path.ChangeExtension(projectFile, ".txt"));
        }

        private void WritePage(string projectFile, string target)
        {
            AutoDefineNewPage?.Invoke(this, new AutoDefineNewPageEventArgs());
            var page = new ReportText();
            page.Add("Projekt", projectFile);
            foreach (var variable in Variables)
                page.Add(variable.Key, variable.Value);
            page.AddData(DataSource, DataMember);
            File.WriteAllText(target, page.ToString() + ReportText.PageEnd + Environment.NewLine);
        }
    }

    public class VariableCollection : IEnumerable<KeyValuePair<string, object>>
    {
        private readonly List<KeyValuePair<string, object>> items = new List<KeyValuePair<string, object>>();

        /// <summary>A name that is added again keeps its place and takes the new value.</summary>
        public void Add(string name, object value)
        {
            int index = items.FindIndex(item => item.Key == name);
            if (index >= 0)
                items[index] = new KeyValuePair<string, object>(name, value);
            else
                items.Add(new KeyValuePair<string, object>(name, value));
        }

        public IEnumerator<KeyValuePair<string, object>> GetEnumerator() { return items.GetEnumerator(); }

        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class LlCore
    {
        internal Dictionary<LlOptionString, string> Options { get; } = new Dictionary<LlOptionString, string>();

        public void LlSetOptionString(LlOptionString option, string value)
        {
            Options[option] = value;
        }
    }

    public class DesignerWorkspace
    {
        public List<string> ReadOnlyObjects { get; } = new List<string>();
    }

    public class AutoDefineNewPageEventArgs : EventArgs
    {
    }
}
