/*
 * A Windows Forms user control in which the user types an arithmetic formula in one text box and
 * sees its value, rounded to a set number of decimal places, in a read-only box to its left. When
 * the formula box loses focus, plain numbers are only reformatted; anything else goes through
 * Formel_Berechnen, which wraps Formel_Berechnen_C1. That method matches the decimal separator to
 * the engine's culture, evaluates the expression and falls back to 0 for invalid, non-numeric,
 * infinite or failing results. After each focus-loss update the LostAction event fires, so a host
 * can read Wert. The Text_Formel and Button_OK setters attach the handlers, so the controls must
 * be assigned through them, as InitializeComponent does.
 */
namespace Steuerelement_Formelberechnung
{
    using global::System;
    using global::System.ComponentModel;
    using global::System.Diagnostics;
    using global::System.Drawing;
    using global::System.Runtime.CompilerServices;
    using global::System.Threading;
    using global::C1.CalcEngine;
    using global::Microsoft.VisualBasic;
    using global::Microsoft.VisualBasic.CompilerServices;
    using global::System.Windows.Forms;

    [DesignerGenerated()]
    public class FormelControl : UserControl
    {
        /// <summary>
        /// Handlers receive the control itself as sender, as raised from Text_Formel_LostFocus.
        /// </summary>
        public delegate void DLostAction(object sender);

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private FormelControl.DLostAction LostActionEvent;

        public FormelControl()
        {
            Enter += FormelControl_Enter;
            LostFocus += FormelControl_LostFocus;
            Kommastellen = 2.0F;
            Calculation = 0;
            Calculation_Decimaltrennzeichen = 0;
            InitializeComponent();
            Text_Formel_Wert.Text = Strings.FormatNumber(0, (int)Math.Round(Kommastellen), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault);
        }

        public string Formel
        {
            get { return Text_Formel.Text; }
            set { Text_Formel.Text = value; }
        }

        public float Wert
        {
            // Parses the displayed text, so it returns the rounded value, not the full result:
            // with 2 digits, the formula 1/3 reads back as 0.33.
            get { return Conversions.ToSingle(Text_Formel_Wert.Text); }
            set { Text_Formel_Wert.Text = Strings.FormatNumber(value, (int)Math.Round(Kommastellen), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault); }
        }

        /// <summary>
        /// Changing this does not reformat the current display; the new digit count applies at the
        /// next update. Fractional counts are rounded half to even by Math.Round, so 2.5 formats
        /// with 2 digits.
        /// </summary>
        public float Nachkommastellen
        {
            get { return Kommastellen; }
            set { Kommastellen = value; }
        }

        public event FormelControl.DLostAction LostAction
        {
            add
            {
                // Lock-free subscription: the updated delegate is written only if the field still
                // holds the value it was built from, otherwise the loop retries with the current
                // value.
                FormelControl.DLostAction current = LostActionEvent;
                FormelControl.DLostAction snapshot;
                do
                {
                    snapshot = current;
                    FormelControl.DLostAction updated = (FormelControl.DLostAction)Delegate.Combine(snapshot, value);
                    // CompareExchange returns the value it found, and that equals snapshot only
                    // when the write succeeded.
                    current = Interlocked.CompareExchange<FormelControl.DLostAction>(ref LostActionEvent, updated, snapshot);
                }
                while (current != snapshot);
            }
            remove
            {
                FormelControl.DLostAction current = LostActionEvent;
                FormelControl.DLostAction snapshot;
                do
                {
                    snapshot = current;
                    // Delegate.Remove returns the list unchanged if value was never subscribed,
                    // and null when the last handler is removed.
                    FormelControl.DLostAction updated = (FormelControl.DLostAction)Delegate.Remove(snapshot, value);
                    current = Interlocked.CompareExchange<FormelControl.DLostAction>(ref LostActionEvent, updated, snapshot);
                }
                while (current != snapshot);
            }
        }

        /// <summary>
        /// Unlike the focus path, this always goes through the engine, even for plain numbers, and
        /// raises no LostAction; the button is created hidden.
        /// </summary>
        private void Button_OK_Click(object sender, EventArgs e)
        {
            Text_Formel_Wert.Text = Strings.FormatNumber(Formel_Berechnen(Text_Formel.Text), (int)Math.Round(Kommastellen), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault);
        }

        private void Text_Formel_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter (carriage return) moves focus to the next tab stop, wrapping around, which
            // raises LostFocus and so triggers evaluation.
            switch (Strings.Asc(e.KeyChar))
            {
                case '\r':
                    {
                        SelectNextControl((Control)sender, true, true, true, true);
                        break;
                    }
            }
        }

        private void Text_Formel_LostFocus(object sender, EventArgs e)
        {
            // IsNumeric follows the current culture, so a plain number such as 12,5 under a comma
            // culture skips the engine and is only reformatted.
            if (!Versioned.IsNumeric(Text_Formel.Text))
            {
                // An empty box becomes 0 so the displayed value is reset instead of the engine
                // reporting an invalid formula.
                if (Text_Formel.Text == "")
                {
                    Text_Formel.Text = "0";
                }
                Text_Formel_Wert.Text = Strings.FormatNumber(Formel_Berechnen(Text_Formel.Text), (int)Math.Round(Kommastellen), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault);
            }
            else
            {
                Text_Formel_Wert.Text = Strings.FormatNumber(Text_Formel.Text, (int)Math.Round(Kommastellen), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault);
            }
            // Copying to a local keeps the null check and the call on the same delegate even if a
            // handler is removed in between.
            FormelControl.DLostAction lostActionEvent = LostActionEvent;
            if (lostActionEvent != null)
            {
                lostActionEvent(this);
            }
        }

        private void FormelControl_Enter(object sender, EventArgs e)
        {
            try
            {
                // Selecting the whole formula on entry lets typing replace it; any exception is
                // recorded in and cleared from the Visual Basic error state, then ignored.
                Text_Formel.Select(0, Text_Formel.Text.Length);
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }
        }

        private void FormelControl_LostFocus(object sender, EventArgs e) { }

        /// <summary>
        /// If the inner call throws, the exception text is shown and 0 is returned.
        /// </summary>
        public float Formel_Berechnen(string Formel)
        {
            float result;
            try
            {
                result = Formel_Berechnen_C1(Formel);
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                result = 0f;
                MessageBox.Show(ex.Message);
                ProjectData.ClearProjectError();
            }
            return result;
        }

        public float Formel_Berechnen_C1(string Formel)
        {
            float result = 0f;
            try
            {
                // A new engine per call means no variables or state carry over between
                // evaluations.
                C1CalcEngine c1CalcEngine = new C1CalcEngine();
                string decimalSeparator = c1CalcEngine.CultureInfo.NumberFormat.NumberDecimalSeparator;
                // With a point separator every comma becomes a point (1,5*2 becomes 1.5*2); with a
                // comma separator every point becomes a comma; any other separator leaves the
                // formula unchanged.
                if (decimalSeparator != ".")
                {
                    if (decimalSeparator == ",")
                    {
                        Formel = Strings.Replace(Formel, ".", ",", 1, -1, CompareMethod.Binary);
                    }
                }
                else
                {
                    Formel = Strings.Replace(Formel, ",", ".", 1, -1, CompareMethod.Binary);
                }
                c1CalcEngine.Expression = Formel;
                // An invalid expression leaves result at its initial 0 after the message, which
                // shows the separator-adjusted formula.
                if (c1CalcEngine.IsValid)
                {
                    // The first Evaluate only serves this check; if its result cannot be converted
                    // to float, the exception lands in the catch below and 0 is returned without a
                    // message.
                    if (Versioned.IsNumeric(Conversions.ToSingle(c1CalcEngine.Evaluate())))
                    {
                        float value = Conversions.ToSingle(c1CalcEngine.Evaluate());
                        // Any infinite or undefined result, such as "1/0", "-1/0" or "0/0", is
                        // reported as division by zero.
                        if (float.IsInfinity(value) || float.IsNaN(value))
                        {
                            Interaction.MsgBox("Ihre Formel enthält eine 'Division durch Null'! [ " + Formel + " ]", MsgBoxStyle.OkOnly, null);
                            result = 0f;
                        }
                        else
                        {
                            result = value;
                        }
                    }
                    else
                    {
                        result = 0f;
                    }
                }
                else
                {
                    Interaction.MsgBox("Ihre Formel ist fehlerhaft! [ " + Formel + " ]", MsgBoxStyle.OkOnly, null);
                }
            }
            catch (Exception ex)
            {
                // Any failure here yields 0 silently, so callers cannot tell it from a formula
                // that evaluates to 0.
                ProjectData.SetProjectError(ex);
                result = 0f;
                ProjectData.ClearProjectError();
            }
            return result;
        }

        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                // The designer container is released only on explicit disposal, and base.Dispose
                // runs even if that throws.
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        /// <summary>
        /// Layout: value box at x 0 with width 78, formula box from x 84 stretching with the
        /// control, hidden OK button on the right edge; the height is fixed at 20 by equal minimum
        /// and maximum heights, the width lies between 300 and 800. Assigning Text_Formel and
        /// Button_OK goes through their property setters, which wire the handlers.
        /// </summary>
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            Text_Formel_Wert = new TextBox();
            Text_Formel = new TextBox();
            Button_OK = new Button();
            SuspendLayout();
            Text_Formel_Wert.Location = new Point(0, 0);
            Text_Formel_Wert.Name = "Text_Formel_Wert";
            Text_Formel_Wert.ReadOnly = true;
            Text_Formel_Wert.Size = new Size(78, 20);
            Text_Formel_Wert.TabIndex = 0;
            Text_Formel_Wert.TabStop = false;
            Text_Formel_Wert.Text = "0";
            Text_Formel_Wert.TextAlign = HorizontalAlignment.Center;
            Text_Formel.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            Text_Formel.Location = new Point(84, 0);
            Text_Formel.Name = "Text_Formel";
            Text_Formel.Size = new Size(296, 20);
            Text_Formel.TabIndex = 1;
            Button_OK.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            Button_OK.Location = new Point(346, 0);
            Button_OK.Name = "Button_OK";
            Button_OK.Size = new Size(33, 20);
            Button_OK.TabIndex = 2;
            Button_OK.TabStop = false;
            Button_OK.Text = "OK";
            Button_OK.UseVisualStyleBackColor = true;
            Button_OK.Visible = false;
            AutoScaleDimensions = new SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            Controls.Add(Button_OK);
            Controls.Add(Text_Formel);
            Controls.Add(Text_Formel_Wert);
            MaximumSize = new Size(800, 20);
            MinimumSize = new Size(300, 20);
            Name = "FormelControl";
            Size = new Size(380, 20);
            ResumeLayout(false);
            PerformLayout();
        }

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Text_Formel_Wert")]
        private TextBox _Text_Formel_Wert;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Text_Formel")]
        private TextBox _Text_Formel;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Button_OK")]
        private Button _Button_OK;

        internal virtual TextBox Text_Formel_Wert
        {
            get { return _Text_Formel_Wert; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Text_Formel_Wert = value; }
        }

        internal virtual TextBox Text_Formel
        {
            get { return _Text_Formel; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // New delegates for the same method and instance compare equal to the ones
                // attached earlier, so the -= lines detach them from the previous box.
                KeyPressEventHandler keyPressHandler = new KeyPressEventHandler(Text_Formel_KeyPress);
                EventHandler lostFocusHandler = new EventHandler(Text_Formel_LostFocus);
                TextBox textBox = _Text_Formel;
                if (textBox != null)
                {
                    textBox.KeyPress -= keyPressHandler;
                    textBox.LostFocus -= lostFocusHandler;
                }
                _Text_Formel = value;
                textBox = _Text_Formel;
                if (textBox != null)
                {
                    textBox.KeyPress += keyPressHandler;
                    textBox.LostFocus += lostFocusHandler;
                }
            }
        }

        internal virtual Button Button_OK
        {
            get { return _Button_OK; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = new EventHandler(Button_OK_Click);
                Button button = _Button_OK;
                if (button != null)
                {
                    button.Click -= clickHandler;
                }
                _Button_OK = value;
                button = _Button_OK;
                if (button != null)
                {
                    button.Click += clickHandler;
                }
            }
        }

        /// <summary>
        /// Number of decimal places used whenever a value is formatted for display; set to 2 in the
        /// constructor.
        /// </summary>
        private float Kommastellen;

        private int Calculation;

        private int Calculation_Decimaltrennzeichen;

        private IContainer components;
    }
}
