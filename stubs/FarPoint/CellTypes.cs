// Stands in for the commercial FarPoint Spread for Windows Forms grid control:
// the cell types, which turn a cell's Value into its Text and parse typed Text back into a Value.
using System;
using System.Drawing;
using System.Globalization;
using System.Text;
using System.Windows.Forms;

namespace FarPoint.Win.Spread.CellType
{
    /// <summary>What every cell type offers the grid.</summary>
    public interface ICellType
    {
    }

    /// <summary>Common base: formats a value as text and parses text into a value.</summary>
    public abstract class BaseCellType : ICellType
    {
        /// <summary>The bare class name, e.g. "NumberCellType" (the program compares it).</summary>
        public override string ToString() => GetType().Name;

        internal virtual string Format(object value)
        {
            if (value == null || value is DBNull) return "";
            if (value is double d) return d.ToString(CultureInfo.CurrentCulture);
            return Convert.ToString(value, CultureInfo.CurrentCulture);
        }

        internal virtual object Parse(string text) => string.IsNullOrEmpty(text) ? null : text;

        /// <summary>False when typed text may not be taken (out of range, not a number).</summary>
        internal virtual bool Accepts(string text) => true;

        internal virtual bool Edits => true;
        internal virtual bool Wrap => false;
        internal virtual CellHorizontalAlignment DefaultAlignment(object value) =>
            value is double || value is int || value is long || value is decimal || value is float || value is short ? CellHorizontalAlignment.Right : CellHorizontalAlignment.Left;
        internal virtual int MaxTextLength => 0;

        internal static bool TryNumber(object value, out double d)
        {
            d = 0;
            if (value == null || value is DBNull) return false;
            if (value is string s) return double.TryParse(s.Trim(), NumberStyles.Any, CultureInfo.CurrentCulture, out d);
            if (value is bool || value is DateTime) return false;
            try { d = Convert.ToDouble(value, CultureInfo.CurrentCulture); return true; } catch { return false; }
        }
    }

    /// <summary>The cell type of a cell nobody gave one: shows values as they are.</summary>
    internal sealed class GeneralCellType : BaseCellType
    {
        /// <summary>
        /// The stub keeps this class internal and uses this one shared instance for every cell that
        /// was given no cell type, whereas Spread exposes GeneralCellType as a public class that a
        /// program can create and assign itself.
        /// </summary>
        internal static readonly GeneralCellType Instance = new GeneralCellType();
    }

    public class EditBaseCellType : BaseCellType
    {
        public bool WordWrap { get; set; }
        internal override bool Wrap => WordWrap;
    }

    public class TextCellType : EditBaseCellType
    {
        public int MaxLength { get; set; } = 255;
        public bool Multiline { get; set; }
        public bool ReadOnly { get; set; }
        public CharacterSet CharacterSet { get; set; } = CharacterSet.Ascii;
        public CharacterCasing CharacterCasing { get; set; } = CharacterCasing.Normal;

        internal override bool Edits => !ReadOnly;
        internal override bool Wrap => WordWrap || Multiline;
        internal override int MaxTextLength => MaxLength;
        internal override CellHorizontalAlignment DefaultAlignment(object value) => CellHorizontalAlignment.Left;

        internal override string Format(object value)
        {
            if (value is double d) return d.ToString(CultureInfo.CurrentCulture);
            return base.Format(value);
        }

        internal override object Parse(string text)
        {
            if (string.IsNullOrEmpty(text)) return null;
            if (CharacterCasing == CharacterCasing.Upper) text = text.ToUpper();
            else if (CharacterCasing == CharacterCasing.Lower) text = text.ToLower();
            return text;
        }

        internal override bool Accepts(string text)
        {
            if (string.IsNullOrEmpty(text)) return true;
            switch (CharacterSet)
            {
                case CharacterSet.Numeric: foreach (char c in text) if (!char.IsDigit(c)) return false; break;
                case CharacterSet.AlphaNumeric: foreach (char c in text) if (!char.IsLetterOrDigit(c)) return false; break;
                case CharacterSet.Alpha: foreach (char c in text) if (!char.IsLetter(c)) return false; break;
            }
            return true;
        }
    }

    public class NumberCellType : EditBaseCellType
    {
        public int DecimalPlaces { get; set; } = 2;
        public double MaximumValue { get; set; } = 99999999999999;
        public double MinimumValue { get; set; } = -99999999999999;
        public bool FixedPoint { get; set; } = true;
        public float SpinDecimalIncrement { get; set; } = 1;
        public bool Static { get; set; }

        internal override bool Edits => !Static;
        internal override CellHorizontalAlignment DefaultAlignment(object value) => CellHorizontalAlignment.Right;

        internal override string Format(object value)
        {
            if (!TryNumber(value, out double d)) return base.Format(value);
            int places = Math.Max(0, Math.Min(15, DecimalPlaces));
            d = Math.Round(d, places, MidpointRounding.AwayFromZero);
            if (FixedPoint) return d.ToString("F" + places, CultureInfo.CurrentCulture);
            return d.ToString("0." + new string('#', Math.Max(1, places)), CultureInfo.CurrentCulture);
        }

        internal override object Parse(string text)
        {
            if (string.IsNullOrWhiteSpace(text)) return null;
            if (double.TryParse(text.Trim(), NumberStyles.Any, CultureInfo.CurrentCulture, out double d)) return d;
            return null;
        }

        internal override bool Accepts(string text)
        {
            if (string.IsNullOrWhiteSpace(text) || text.Trim() == "-") return true;
            if (!double.TryParse(text.Trim(), NumberStyles.Any, CultureInfo.CurrentCulture, out double d)) return false;
            return d >= MinimumValue && d <= MaximumValue;
        }
    }

    public class PercentCellType : EditBaseCellType
    {
        public int DecimalPlaces { get; set; } = 0;
        public double MaximumValue { get; set; } = 9999999999;
        public double MinimumValue { get; set; } = -9999999999;

        internal override CellHorizontalAlignment DefaultAlignment(object value) => CellHorizontalAlignment.Right;

        internal override string Format(object value)
        {
            if (!TryNumber(value, out double d)) return base.Format(value);
            int places = Math.Max(0, Math.Min(15, DecimalPlaces));
            return (d * 100).ToString("F" + places, CultureInfo.CurrentCulture) + "%";
        }

        internal override object Parse(string text)
        {
            if (string.IsNullOrWhiteSpace(text)) return null;
            string t = text.Trim().TrimEnd('%').Trim();
            if (double.TryParse(t, NumberStyles.Any, CultureInfo.CurrentCulture, out double d)) return d / 100;
            return null;
        }

        internal override bool Accepts(string text)
        {
            if (string.IsNullOrWhiteSpace(text)) return true;
            object v = Parse(text);
            return v is double d && d >= MinimumValue && d <= MaximumValue;
        }
    }

    public class MaskCellType : EditBaseCellType
    {
        public string Mask { get; set; } = "";
        public string[] CustomMaskCharacters { get; set; }

        // Mask characters: # a digit, ? a letter, A a letter or digit, U an upper-case letter,
        // L a lower-case letter, 0-9 one of CustomMaskCharacters; anything else is a literal.
        internal override bool Accepts(string text)
        {
            if (string.IsNullOrEmpty(text) || string.IsNullOrEmpty(Mask)) return true;
            if (text.Length > Mask.Length) return false;
            for (int i = 0; i < text.Length; i++)
            {
                char m = Mask[i], c = text[i];
                bool ok;
                switch (m)
                {
                    case '#': ok = char.IsDigit(c); break;
                    case '?': ok = char.IsLetter(c); break;
                    case 'A': ok = char.IsLetterOrDigit(c); break;
                    case 'U': ok = char.IsLetter(c) && char.IsUpper(c); break;
                    case 'L': ok = char.IsLetter(c) && char.IsLower(c); break;
                    default:
                        if (char.IsDigit(m) && CustomMaskCharacters != null && m - '0' < CustomMaskCharacters.Length)
                            ok = CustomMaskCharacters[m - '0'].IndexOf(c) >= 0;
                        else ok = c == m;
                        break;
                }
                if (!ok) return false;
            }
            return true;
        }
    }

    public class DateTimeCellType : EditBaseCellType
    {
        public Calendar Calendar { get; set; }
        public Font CalendarDayFont { get; set; }
        public Color CalendarSurroundingDaysColor { get; set; }
        public DateTime DateDefault { get; set; } = DateTime.Today;
        public DateTime TimeDefault { get; set; }
        public DateTimeFormat DateTimeFormat { get; set; } = DateTimeFormat.ShortDate;
        public string UserDefinedFormat { get; set; } = "";
        public DateTimeEditorValue EditorValue { get; set; } = DateTimeEditorValue.DateTime;

        private string Pattern
        {
            get
            {
                var f = CultureInfo.CurrentCulture.DateTimeFormat;
                switch (DateTimeFormat)
                {
                    case DateTimeFormat.UserDefined: return string.IsNullOrEmpty(UserDefinedFormat) ? f.ShortDatePattern : UserDefinedFormat;
                    case DateTimeFormat.LongDate: return f.LongDatePattern;
                    case DateTimeFormat.ShortDateWithTime: return f.ShortDatePattern + " " + f.ShortTimePattern;
                    case DateTimeFormat.TimeOnly: return f.LongTimePattern;
                    default: return f.ShortDatePattern;
                }
            }
        }

        internal override string Format(object value)
        {
            if (value is DateTime dt) return dt.ToString(Pattern, CultureInfo.CurrentCulture);
            if (value is string s && TryDate(s, out DateTime d)) return d.ToString(Pattern, CultureInfo.CurrentCulture);
            return base.Format(value);
        }

        // Text that is no date is kept as it is, so nothing loaded is lost.
        internal override object Parse(string text)
        {
            if (string.IsNullOrWhiteSpace(text)) return null;
            return TryDate(text, out DateTime d) ? (object)d : text;
        }

        internal override bool Accepts(string text) => true;

        private static readonly string[] Known = { "dd/MM/yyyy", "d/M/yyyy", "dd-MM-yyyy", "d-M-yyyy", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss", "dd/MM/yyyy HH:mm:ss", "dd-MMM-yyyy" };

        private bool TryDate(string text, out DateTime d)
        {
            text = text.Trim();
            return DateTime.TryParseExact(text, Pattern, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, out d)
                || DateTime.TryParseExact(text, Known, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, out d)
                || DateTime.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, out d);
        }
    }

    /// <summary>Holds RTF in Value; shows and edits its plain text.</summary>
    public class RichTextCellType : EditBaseCellType
    {
        public int MaxLength { get; set; } = 32000;
        public bool Multiline { get; set; }

        internal override bool Wrap => WordWrap || Multiline;
        internal override int MaxTextLength => MaxLength;
        internal override CellHorizontalAlignment DefaultAlignment(object value) => CellHorizontalAlignment.Left;

        internal override string Format(object value)
        {
            string s = base.Format(value);
            return s.StartsWith("{\\rtf", StringComparison.Ordinal) ? RtfToPlain(s) : s;
        }

        internal override object Parse(string text) => string.IsNullOrEmpty(text) ? null : PlainToRtf(text);

        internal static string PlainToRtf(string text)
        {
            var sb = new StringBuilder("{\\rtf1\\ansi\\deff0{\\fonttbl{\\f0 Microsoft Sans Serif;}}\\f0\\fs17 ");
            foreach (char c in text.Replace("\r\n", "\n"))
            {
                if (c == '\\' || c == '{' || c == '}') sb.Append('\\').Append(c);
                else if (c == '\n') sb.Append("\\par ");
                else if (c > 127) sb.Append("\\u").Append((int)(short)c).Append('?');
                else sb.Append(c);
            }
            return sb.Append('}').ToString();
        }

        /// <summary>The plain text of an RTF string (groups such as font tables dropped).</summary>
        internal static string RtfToPlain(string rtf)
        {
            var sb = new StringBuilder();
            var skip = new System.Collections.Generic.Stack<bool>();
            bool skipping = false;
            int uc = 1, pendingSkip = 0;
            for (int i = 0; i < rtf.Length; i++)
            {
                char c = rtf[i];
                if (c == '{') { skip.Push(skipping); continue; }
                if (c == '}') { skipping = skip.Count > 0 && skip.Pop(); continue; }
                if (c == '\\')
                {
                    if (i + 1 >= rtf.Length) break;
                    char n = rtf[i + 1];
                    if (n == '\\' || n == '{' || n == '}') { if (!skipping) sb.Append(n); i++; continue; }
                    if (n == '*') { skipping = true; i++; continue; }
                    if (n == '\'')
                    {
                        if (i + 3 < rtf.Length && !skipping && pendingSkip == 0)
                            sb.Append(Encoding.GetEncoding(1252).GetString(new[] { Convert.ToByte(rtf.Substring(i + 2, 2), 16) }));
                        else if (pendingSkip > 0) pendingSkip--;
                        i += 3; continue;
                    }
                    int j = i + 1;
                    while (j < rtf.Length && char.IsLetter(rtf[j])) j++;
                    string word = rtf.Substring(i + 1, j - i - 1);
                    int k = j;
                    if (k < rtf.Length && (rtf[k] == '-' || char.IsDigit(rtf[k]))) { k++; while (k < rtf.Length && char.IsDigit(rtf[k])) k++; }
                    string num = rtf.Substring(j, k - j);
                    if (k < rtf.Length && rtf[k] == ' ') k++;
                    i = k - 1;
                    if (word.Length == 0) continue;
                    switch (word)
                    {
                        case "fonttbl": case "colortbl": case "stylesheet": case "info": case "pict": case "listtable": case "listoverridetable": case "generator":
                            skipping = true; break;
                        case "par": case "line": if (!skipping) sb.Append("\r\n"); break;
                        case "tab": if (!skipping) sb.Append('\t'); break;
                        case "uc": int.TryParse(num, out uc); break;
                        case "u":
                            if (!skipping && int.TryParse(num, out int code)) { sb.Append((char)(code < 0 ? code + 65536 : code)); pendingSkip = uc; }
                            break;
                    }
                    continue;
                }
                if (c == '\r' || c == '\n') continue;
                if (pendingSkip > 0) { pendingSkip--; continue; }
                if (!skipping) sb.Append(c);
            }
            string s = sb.ToString();
            while (s.EndsWith("\r\n", StringComparison.Ordinal)) s = s.Substring(0, s.Length - 2);
            return s;
        }
    }

    public class ComboBoxCellType : EditBaseCellType
    {
        public ButtonAlign ButtonAlign { get; set; } = ButtonAlign.Right;
        public string[] Items { get; set; } = new string[0];
        public bool Editable { get; set; }
        public int ListWidth { get; set; } = -1;
        public int MaxDrop { get; set; } = 8;
        public AutoCompleteMode AutoCompleteMode { get; set; } = AutoCompleteMode.None;
        public AutoCompleteSource AutoCompleteSource { get; set; } = AutoCompleteSource.None;
        public int MaxLength { get; set; }

        internal override int MaxTextLength => MaxLength;
        internal override CellHorizontalAlignment DefaultAlignment(object value) => CellHorizontalAlignment.Left;
        internal override bool Accepts(string text) => Editable || string.IsNullOrEmpty(text) || Array.IndexOf(Items ?? new string[0], text) >= 0;
    }

    /// <summary>
    /// In the stub this type only turns off text editing and draws no button, whereas in Spread
    /// pressing a button cell raises the control's ButtonClicked event.
    /// </summary>
    public class ButtonCellType : BaseCellType
    {
        public Color ButtonColor { get; set; } = SystemColors.Control;
        public Color ButtonColor2 { get; set; } = Color.Empty;
        public string Text { get; set; } = "";
        public int ShadowSize { get; set; } = 1;
        public Color TextColor { get; set; } = SystemColors.ControlText;

        internal override bool Edits => false;
    }

    public class CheckBoxCellType : BaseCellType
    {
        public Picture Picture { get; } = new Picture();

        internal override bool Edits => false;

        internal override string Format(object value) => IsChecked(value) ? "True" : "False";

        internal override object Parse(string text) => IsChecked(text);

        internal static bool IsChecked(object value)
        {
            if (value == null || value is DBNull) return false;
            if (value is bool b) return b;
            if (value is string s)
            {
                s = s.Trim();
                if (bool.TryParse(s, out b)) return b;
                return double.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, out double n) && n != 0;
            }
            return TryNumber(value, out double d) && d != 0;
        }
    }
}
