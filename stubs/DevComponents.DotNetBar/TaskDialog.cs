// Stand-in for DevComponents DotNetBar's TaskDialog: shows the dialog's texts in a message box.
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public enum eTaskDialogIcon { ClearStorageAlt2 }

    public enum eTaskDialogButton { Ok }

    public enum eTaskDialogBackgroundColor { Default }

    public enum eTaskDialogResult { None, Ok }

    public class Command
    {
    }

    public class TaskDialogInfo
    {
        public TaskDialogInfo(string title, eTaskDialogIcon icon, string header, string text, eTaskDialogButton buttons,
            eTaskDialogBackgroundColor color, Command[] radioButtons, Command[] buttonCommands, Command checkBoxCommand,
            string footerText, Image footerImage)
        {
            Title = title;
            Header = header;
            Text = text;
            FooterText = footerText;
        }

        public string Title { get; }
        public string Header { get; }
        public string Text { get; }
        public string FooterText { get; }
    }

    public static class TaskDialog
    {
        public static eTaskDialogResult Show(TaskDialogInfo info)
        {
            string message = info.Header + "\n\n" + info.Text;
            if (!string.IsNullOrEmpty(info.FooterText)) message += "\n\n" + info.FooterText;
            MessageBox.Show(message, info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            return eTaskDialogResult.Ok;
        }
    }
}
