// Stand-in for ComponentOne's C1.CalcEngine.C1CalcEngine, as used by the formula field
// (FormelControl): the expression is evaluated by the NCalc package.
using System.Globalization;
using NCalc;

namespace C1.CalcEngine
{
    public class C1CalcEngine
    {
        public C1CalcEngine()
        {
            CultureInfo = CultureInfo.CurrentCulture;
        }

        public string Expression { get; set; }

        /// <summary>The culture whose decimal separator the expression uses.</summary>
        public CultureInfo CultureInfo { get; set; }

        public bool IsValid
        {
            get { return !Parse().HasErrors(); }
        }

        public object Evaluate()
        {
            return Parse().Evaluate();
        }

        // NCalc reads "." as the decimal point; a culture with another separator gets it turned
        // into "." and its own list separator between function arguments.
        private NCalc.Expression Parse()
        {
            string text = Expression ?? "";
            string separator = CultureInfo.NumberFormat.NumberDecimalSeparator;
            var argumentSeparator = ArgumentSeparator.Default;
            if (separator != ".")
            {
                text = text.Replace(separator, ".");
                if (CultureInfo.TextInfo.ListSeparator == ";")
                    argumentSeparator = ArgumentSeparator.Semicolon;
            }
            var parsing = new LogicalExpressionParserOptions { ArgumentSeparator = argumentSeparator };
            var configuration = new ExpressionConfiguration(parsing, new ExpressionEvaluationOptions(), true);
            return new NCalc.Expression(text, configuration, null, CultureInfo.InvariantCulture, null);
        }
    }
}
