// Stand-in for DevComponents DotNetBar's SwitchButton: a two-state button (a CheckBox drawn as a
// button) that shows OnText or OffText and raises ValueChanged when its value changes.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar.Controls
{
    public class SwitchButton : CheckBox
    {
        private string onText = "On";
        private string offText = "Off";
        private Color offBackColor = SystemColors.Control;
        private Color onBackColor;

        public SwitchButton()
        {
            Appearance = Appearance.Button;
            TextAlign = ContentAlignment.MiddleCenter;
            onBackColor = BackColor;
            ShowState();
        }

        public event EventHandler ValueChanged;

        public bool Value
        {
            get { return Checked; }
            set { Checked = value; }
        }

        public object ValueObject { get; set; }
        public int SwitchWidth { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();

        public string OnText
        {
            get { return onText; }
            set { onText = value; ShowState(); }
        }

        public string OffText
        {
            get { return offText; }
            set { offText = value; ShowState(); }
        }

        public Color OffBackColor
        {
            get { return offBackColor; }
            set { offBackColor = value; ShowState(); }
        }

        protected override void OnCheckedChanged(EventArgs e)
        {
            base.OnCheckedChanged(e);
            ShowState();
            ValueChanged?.Invoke(this, e);
        }

        private void ShowState()
        {
            Text = Checked ? onText : offText;
            base.BackColor = Checked ? onBackColor : offBackColor;
        }
    }
}
