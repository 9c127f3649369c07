// Stand-in part of combit List & Label: turns the variables and data rows of a print job into
// plain "name=value" lines. A page ends with a form feed line, so a file's pages can be counted.
using System;
using System.Collections;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Xml.Linq;
using combit.Reporting.DataProviders;

namespace combit.Reporting
{
    internal class ReportText
    {
        internal const string PageEnd = "\f";
        private const int MaxDepth = 6;
        private readonly StringBuilder text = new StringBuilder();

        /// <summary>
        /// Every value becomes its own name=value line, where List &amp; Label prints only what a
        /// designed layout places on a page.
        /// </summary>
        public void Add(string name, object value)
        {
            text.Append(name).Append('=').Append(Format(value)).Append(Environment.NewLine);
        }

        /// <summary>Rows of a list are written as Table[i].Field, nested lists likewise.</summary>
        public void AddData(object source, string member)
        {
            if (source == null) return;
            if (source is XmlDataProvider xml)
            {
                AddElement(xml.Document.Root, xml.Document.Root.Name.LocalName);
                return;
            }
            string table = string.IsNullOrEmpty(member) ? TableName(source) : member;
            AddObject(table, source, 0);
        }

        private void AddObject(string name, object value, int depth)
        {
            // Beyond six levels of nesting, as for strings, images and value types, the value is
            // written whole through Format instead of being expanded.
            if (value == null || IsPlain(value) || depth > MaxDepth)
            {
                Add(name, value);
                return;
            }
            if (value is IEnumerable rows)
            {
                int index = 0;
                foreach (object row in rows)
                    AddObject(name + "[" + index++ + "]", row, depth + 1);
                return;
            }
            foreach (PropertyInfo property in value.GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance))
            {
                if (!property.CanRead || property.GetIndexParameters().Length > 0) continue;
                AddObject(name + "." + property.Name, property.GetValue(value, null), depth + 1);
            }
        }

        private void AddElement(XElement element, string name)
        {
            foreach (XAttribute attribute in element.Attributes())
                Add(name + "@" + attribute.Name.LocalName, attribute.Value);
            if (!element.HasElements)
            {
                Add(name, element.Value);
                return;
            }
            foreach (var group in element.Elements().GroupBy(child => child.Name.LocalName))
            {
                int index = 0;
                foreach (XElement child in group)
                    AddElement(child, name + "." + group.Key + (group.Count() > 1 ? "[" + index++ + "]" : ""));
            }
        }

        private static string TableName(object source)
        {
            Type type = source.GetType();
            if (type.IsGenericType && source is IEnumerable)
                return type.GetGenericArguments()[0].Name;
            return type.Name;
        }

        private static bool IsPlain(object value)
        {
            return value is string || value is Image || value.GetType().IsValueType;
        }

        private static string Format(object value)
        {
            if (value == null) return "";
            if (value is Image image) return "[Bild " + image.Width + "x" + image.Height + "]";
            if (value is IFormattable formattable) return formattable.ToString(null, CultureInfo.CurrentCulture);
            return value.ToString().Replace("\r", "").Replace("\n", " ");
        }

        public override string ToString() { return text.ToString(); }
    }
}
