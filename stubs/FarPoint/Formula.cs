// Stands in for the commercial FarPoint Spread for Windows Forms grid control:
// a small formula engine for the cell formulas the program uses (R1C1 or A1 references,
// + - * /, parentheses and SUM), kept relative to the cell that holds the formula.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;
using FarPoint.Win.Spread.Model;

namespace FarPoint.Win.Spread
{
    internal struct RefPart
    {
        public bool Abs;   // V is a 0-based index when Abs, else an offset from the formula cell
        public int V;
        public int Resolve(int at) => Abs ? V : at + V;
    }

    internal abstract class Expr
    {
        public abstract object Eval(Formula.Context cx);
        public abstract void Write(StringBuilder sb, int row, int col, ReferenceStyle style);
        public virtual void Visit(Action<CellRef> f) { }
    }

    internal sealed class NumExpr : Expr
    {
        public double V;
        public override object Eval(Formula.Context cx) => V;
        public override void Write(StringBuilder sb, int row, int col, ReferenceStyle style) => sb.Append(V.ToString(CultureInfo.InvariantCulture));
    }

    internal sealed class StrExpr : Expr
    {
        public string V;
        public override object Eval(Formula.Context cx) => V;
        public override void Write(StringBuilder sb, int row, int col, ReferenceStyle style) => sb.Append('"').Append(V.Replace("\"", "\"\"")).Append('"');
    }

    internal sealed class CellRef : Expr
    {
        public RefPart R, C;
        public bool Invalid;
        public override object Eval(Formula.Context cx)
        {
            if (Invalid) return Formula.RefError;
            return cx.Sheet.CalcValue(R.Resolve(cx.Row), C.Resolve(cx.Col));
        }
        public override void Write(StringBuilder sb, int row, int col, ReferenceStyle style)
        {
            if (Invalid) { sb.Append("#REF!"); return; }
            if (style == ReferenceStyle.A1)
            {
                if (C.Abs) sb.Append('$');
                sb.Append(Formula.ColumnLetters(C.Resolve(col)));
                if (R.Abs) sb.Append('$');
                sb.Append(R.Resolve(row) + 1);
                return;
            }
            sb.Append('R'); Part(sb, R);
            sb.Append('C'); Part(sb, C);
        }
        private static void Part(StringBuilder sb, RefPart p)
        {
            if (p.Abs) sb.Append(p.V + 1);
            else if (p.V != 0) sb.Append('[').Append(p.V).Append(']');
        }
        public override void Visit(Action<CellRef> f) => f(this);
    }

    internal sealed class RangeExpr : Expr
    {
        public CellRef A, B;
        public override object Eval(Formula.Context cx)
        {
            if (A.Invalid || B.Invalid) return Formula.RefError;
            double sum = 0;
            int r1 = A.R.Resolve(cx.Row), r2 = B.R.Resolve(cx.Row), c1 = A.C.Resolve(cx.Col), c2 = B.C.Resolve(cx.Col);
            for (int r = Math.Min(r1, r2); r <= Math.Max(r1, r2); r++)
                for (int c = Math.Min(c1, c2); c <= Math.Max(c1, c2); c++)
                {
                    object v = cx.Sheet.CalcValue(r, c);
                    if (v is FormulaError) return v;
                    sum += Formula.ToNumber(v);
                }
            return sum;
        }
        public override void Write(StringBuilder sb, int row, int col, ReferenceStyle style)
        {
            A.Write(sb, row, col, style); sb.Append(':'); B.Write(sb, row, col, style);
        }
        public override void Visit(Action<CellRef> f) { f(A); f(B); }
    }

    internal sealed class UnaryExpr : Expr
    {
        public char Op; public Expr X;
        public override object Eval(Formula.Context cx)
        {
            object v = X.Eval(cx);
            if (v is FormulaError) return v;
            return Op == '-' ? -Formula.ToNumber(v) : Formula.ToNumber(v);
        }
        public override void Write(StringBuilder sb, int row, int col, ReferenceStyle style) { sb.Append(Op); X.Write(sb, row, col, style); }
        public override void Visit(Action<CellRef> f) => X.Visit(f);
    }

    internal sealed class BinExpr : Expr
    {
        public char Op; public Expr L, R;
        public override object Eval(Formula.Context cx)
        {
            object a = L.Eval(cx); if (a is FormulaError) return a;
            object b = R.Eval(cx); if (b is FormulaError) return b;
            double x = Formula.ToNumber(a), y = Formula.ToNumber(b);
            switch (Op)
            {
                case '+': return x + y;
                case '-': return x - y;
                case '*': return x * y;
                default: return y == 0 ? (object)Formula.DivError : x / y;
            }
        }
        public override void Write(StringBuilder sb, int row, int col, ReferenceStyle style) { L.Write(sb, row, col, style); sb.Append(Op); R.Write(sb, row, col, style); }
        public override void Visit(Action<CellRef> f) { L.Visit(f); R.Visit(f); }
    }

    internal sealed class ParenExpr : Expr
    {
        public Expr X;
        public override object Eval(Formula.Context cx) => X.Eval(cx);
        public override void Write(StringBuilder sb, int row, int col, ReferenceStyle style) { sb.Append('('); X.Write(sb, row, col, style); sb.Append(')'); }
        public override void Visit(Action<CellRef> f) => X.Visit(f);
    }

    internal sealed class FuncExpr : Expr
    {
        public string Name; public List<Expr> Args = new List<Expr>();
        public override object Eval(Formula.Context cx)
        {
            // Only SUM is evaluated here, and any other function name gives #NAME?, whereas
            // Spread's formula engine evaluates a large function library such as AVERAGE, MIN, MAX
            // and IF.
            switch (Name)
            {
                case "SUM":
                    double s = 0;
                    foreach (var a in Args) { object v = a.Eval(cx); if (v is FormulaError) return v; s += Formula.ToNumber(v); }
                    return s;
                default:
                    return Formula.NameError;
            }
        }
        public override void Write(StringBuilder sb, int row, int col, ReferenceStyle style)
        {
            sb.Append(Name).Append('(');
            for (int i = 0; i < Args.Count; i++) { if (i > 0) sb.Append(','); Args[i].Write(sb, row, col, style); }
            sb.Append(')');
        }
        public override void Visit(Action<CellRef> f) { foreach (var a in Args) a.Visit(f); }
    }

    internal sealed class FormulaError
    {
        public readonly string Text;
        public FormulaError(string text) { Text = text; }
        public override string ToString() => Text;
    }

    /// <summary>A parsed formula; its references are kept relative to the cell holding it.</summary>
    internal sealed class Formula
    {
        internal static readonly FormulaError RefError = new FormulaError("#REF!");
        internal static readonly FormulaError NameError = new FormulaError("#NAME?");
        internal static readonly FormulaError DivError = new FormulaError("#DIV/0!");
        internal static readonly FormulaError CircError = new FormulaError("#CIRC!");

        internal struct Context { public SheetView Sheet; public int Row, Col; }

        public Expr Root;

        public object Evaluate(SheetView sheet, int row, int col) => Root.Eval(new Context { Sheet = sheet, Row = row, Col = col });

        public string ToText(int row, int col, ReferenceStyle style)
        {
            var sb = new StringBuilder();
            Root.Write(sb, row, col, style);
            return sb.ToString();
        }

        /// <summary>A copy for another cell: relative references keep their offsets, so they move with it.</summary>
        public Formula Clone() => new Formula { Root = Copy(Root) };

        private static Expr Copy(Expr e)
        {
            switch (e)
            {
                case CellRef r: return new CellRef { R = r.R, C = r.C, Invalid = r.Invalid };
                case RangeExpr re: return new RangeExpr { A = (CellRef)Copy(re.A), B = (CellRef)Copy(re.B) };
                case UnaryExpr u: return new UnaryExpr { Op = u.Op, X = Copy(u.X) };
                case BinExpr b: return new BinExpr { Op = b.Op, L = Copy(b.L), R = Copy(b.R) };
                case ParenExpr p: return new ParenExpr { X = Copy(p.X) };
                case FuncExpr f: var nf = new FuncExpr { Name = f.Name }; foreach (var a in f.Args) nf.Args.Add(Copy(a)); return nf;
                default: return e; // numbers and strings never change
            }
        }

        /// <summary>
        /// Rows (or columns) were inserted (count &gt; 0) or removed (count &lt; 0) at index at.
        /// oldPos/newPos are the formula cell's row (or column) before and after.
        /// </summary>
        public void Shift(bool rows, int at, int count, int oldPos, int newPos)
        {
            var ranges = new HashSet<CellRef>();
            CollectRanges(Root, ranges);
            Root.Visit(cref =>
            {
                if (cref.Invalid) return;
                RefPart p = rows ? cref.R : cref.C;
                int t = p.Resolve(oldPos);
                int nt;
                if (count > 0) nt = t >= at ? t + count : t;
                else
                {
                    int n = -count;
                    if (t >= at + n) nt = t - n;
                    else if (t >= at)
                    {
                        if (!ranges.Contains(cref)) { cref.Invalid = true; return; }
                        nt = -1; // range end point inside the removed block, fixed below
                    }
                    else nt = t;
                }
                if (nt >= 0) { if (p.Abs) p.V = nt; else p.V = nt - newPos; }
                else p.V = int.MinValue;
                if (rows) cref.R = p; else cref.C = p;
            });
            if (count < 0) FixRanges(Root, rows, at, -count, newPos);
        }

        private static void CollectRanges(Expr e, HashSet<CellRef> set)
        {
            if (e is RangeExpr re) { set.Add(re.A); set.Add(re.B); return; }
            if (e is BinExpr b) { CollectRanges(b.L, set); CollectRanges(b.R, set); }
            else if (e is UnaryExpr u) CollectRanges(u.X, set);
            else if (e is ParenExpr p) CollectRanges(p.X, set);
            else if (e is FuncExpr f) foreach (var a in f.Args) CollectRanges(a, set);
        }

        private static void FixRanges(Expr e, bool rows, int at, int n, int newPos)
        {
            if (e is RangeExpr re)
            {
                RefPart a = rows ? re.A.R : re.A.C, b = rows ? re.B.R : re.B.C;
                bool aGone = a.V == int.MinValue, bGone = b.V == int.MinValue;
                if (aGone && bGone) { re.A.Invalid = re.B.Invalid = true; return; }
                if (aGone) a.V = a.Abs ? at : at - newPos;       // start moves to the first row after the gap
                if (bGone) b.V = b.Abs ? at - 1 : at - 1 - newPos; // end moves to the last row before it
                if (a.Resolve(newPos) > b.Resolve(newPos)) { re.A.Invalid = re.B.Invalid = true; return; }
                if (rows) { re.A.R = a; re.B.R = b; } else { re.A.C = a; re.B.C = b; }
                return;
            }
            if (e is BinExpr bx) { FixRanges(bx.L, rows, at, n, newPos); FixRanges(bx.R, rows, at, n, newPos); }
            else if (e is UnaryExpr u) FixRanges(u.X, rows, at, n, newPos);
            else if (e is ParenExpr p) FixRanges(p.X, rows, at, n, newPos);
            else if (e is FuncExpr f) foreach (var x in f.Args) FixRanges(x, rows, at, n, newPos);
        }

        internal static double ToNumber(object v)
        {
            if (v == null || v is DBNull) return 0;
            if (v is bool b) return b ? 1 : 0;
            if (v is string s) return double.TryParse(s.Trim(), NumberStyles.Any, CultureInfo.CurrentCulture, out double d) ? d : 0;
            if (v is DateTime dt) return dt.ToOADate();
            try { return Convert.ToDouble(v, CultureInfo.CurrentCulture); } catch { return 0; }
        }

        internal static string ColumnLetters(int col)
        {
            string s = "";
            col++;
            while (col > 0) { int m = (col - 1) % 26; s = (char)('A' + m) + s; col = (col - 1) / 26; }
            return s;
        }

        // ---- parser ----

        public static Formula Parse(string text, int row, int col, ReferenceStyle style)
        {
            var p = new Parser { S = text.Trim(), Row = row, Col = col, A1 = style == ReferenceStyle.A1 };
            if (p.S.StartsWith("=")) p.S = p.S.Substring(1);
            var e = p.ParseExpr();
            p.SkipWs();
            if (p.I < p.S.Length) throw new FormatException("Unexpected '" + p.S.Substring(p.I) + "' in formula " + text);
            return new Formula { Root = e };
        }

        private sealed class Parser
        {
            public string S; public int I; public int Row, Col; public bool A1;

            public void SkipWs() { while (I < S.Length && char.IsWhiteSpace(S[I])) I++; }

            public Expr ParseExpr()
            {
                Expr l = ParseTerm();
                for (;;)
                {
                    SkipWs();
                    // Only + - * / and unary signs are parsed. A formula using ^, & or a
                    // comparison such as = or < stops here, and Parse then throws a
                    // FormatException for the text left over, whereas Spread's formula syntax
                    // accepts those operators.
                    if (I < S.Length && (S[I] == '+' || S[I] == '-')) { char op = S[I++]; l = new BinExpr { Op = op, L = l, R = ParseTerm() }; }
                    else return l;
                }
            }

            Expr ParseTerm()
            {
                Expr l = ParseUnary();
                for (;;)
                {
                    SkipWs();
                    if (I < S.Length && (S[I] == '*' || S[I] == '/')) { char op = S[I++]; l = new BinExpr { Op = op, L = l, R = ParseUnary() }; }
                    else return l;
                }
            }

            Expr ParseUnary()
            {
                SkipWs();
                if (I < S.Length && (S[I] == '-' || S[I] == '+')) { char op = S[I++]; return new UnaryExpr { Op = op, X = ParseUnary() }; }
                return ParsePrimary();
            }

            Expr ParsePrimary()
            {
                SkipWs();
                if (I >= S.Length) throw new FormatException("Formula ends too early: " + S);
                char c = S[I];
                if (c == '(') { I++; var x = ParseExpr(); Expect(')'); return new ParenExpr { X = x }; }
                if (c == '"')
                {
                    var sb = new StringBuilder(); I++;
                    while (I < S.Length) { if (S[I] == '"') { if (I + 1 < S.Length && S[I + 1] == '"') { sb.Append('"'); I += 2; continue; } break; } sb.Append(S[I++]); }
                    Expect('"');
                    return new StrExpr { V = sb.ToString() };
                }
                if (char.IsDigit(c) || c == '.')
                {
                    int st = I;
                    while (I < S.Length && (char.IsDigit(S[I]) || S[I] == '.')) I++;
                    if (I < S.Length && (S[I] == 'E' || S[I] == 'e')) { I++; if (I < S.Length && (S[I] == '+' || S[I] == '-')) I++; while (I < S.Length && char.IsDigit(S[I])) I++; }
                    return new NumExpr { V = double.Parse(S.Substring(st, I - st), CultureInfo.InvariantCulture) };
                }
                // function name?
                int j = I;
                while (j < S.Length && (char.IsLetter(S[j]) || S[j] == '.')) j++;
                int k = j; while (k < S.Length && char.IsWhiteSpace(S[k])) k++;
                if (j > I && k < S.Length && S[k] == '(')
                {
                    var f = new FuncExpr { Name = S.Substring(I, j - I).ToUpperInvariant() };
                    I = k + 1; SkipWs();
                    if (I < S.Length && S[I] == ')') { I++; return f; }
                    for (;;)
                    {
                        f.Args.Add(ParseExpr());
                        SkipWs();
                        if (I < S.Length && S[I] == ',') { I++; continue; }
                        Expect(')');
                        return f;
                    }
                }
                CellRef r = ParseRef();
                SkipWs();
                if (I < S.Length && S[I] == ':') { I++; SkipWs(); return new RangeExpr { A = r, B = ParseRef() }; }
                return r;
            }

            void Expect(char c)
            {
                SkipWs();
                if (I >= S.Length || S[I] != c) throw new FormatException("'" + c + "' expected in formula " + S);
                I++;
            }

            CellRef ParseRef()
            {
                SkipWs();
                return A1 ? ParseA1() : ParseR1C1();
            }

            CellRef ParseR1C1()
            {
                var r = new CellRef();
                if (I >= S.Length || char.ToUpperInvariant(S[I]) != 'R') throw new FormatException("Reference expected in formula " + S);
                I++;
                r.R = ParsePart();
                if (I >= S.Length || char.ToUpperInvariant(S[I]) != 'C') throw new FormatException("Column reference expected in formula " + S);
                I++;
                r.C = ParsePart();
                return r;
            }

            RefPart ParsePart()
            {
                if (I < S.Length && S[I] == '[')
                {
                    int st = ++I;
                    while (I < S.Length && S[I] != ']') I++;
                    int v = int.Parse(S.Substring(st, I - st).Trim(), CultureInfo.InvariantCulture);
                    I++;
                    return new RefPart { Abs = false, V = v };
                }
                if (I < S.Length && char.IsDigit(S[I]))
                {
                    int st = I;
                    while (I < S.Length && char.IsDigit(S[I])) I++;
                    return new RefPart { Abs = true, V = int.Parse(S.Substring(st, I - st), CultureInfo.InvariantCulture) - 1 };
                }
                return new RefPart { Abs = false, V = 0 };
            }

            CellRef ParseA1()
            {
                var r = new CellRef();
                bool absC = false, absR = false;
                if (I < S.Length && S[I] == '$') { absC = true; I++; }
                int col = 0, st = I;
                while (I < S.Length && char.IsLetter(S[I])) { col = col * 26 + (char.ToUpperInvariant(S[I]) - 'A' + 1); I++; }
                if (I == st) throw new FormatException("Reference expected in formula " + S);
                if (I < S.Length && S[I] == '$') { absR = true; I++; }
                st = I;
                while (I < S.Length && char.IsDigit(S[I])) I++;
                if (I == st) throw new FormatException("Row number expected in formula " + S);
                int row = int.Parse(S.Substring(st, I - st), CultureInfo.InvariantCulture) - 1;
                col -= 1;
                r.R = absR ? new RefPart { Abs = true, V = row } : new RefPart { V = row - Row };
                r.C = absC ? new RefPart { Abs = true, V = col } : new RefPart { V = col - Col };
                return r;
            }
        }
    }
}
