// Stand-in for MicroStation automation: keeps design files' elements and writes each file as a plain listing.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;

namespace MicroStationDGN
{
    public class DgnApplication : Application
    {
        internal DgnFile File;

        public DgnApplication() { CadInputQueue = new DgnInputQueue(this); }

        /// <summary>
        /// Only stores the flag, and no window appears; in MicroStation, setting Visible shows or
        /// hides the application window.
        /// </summary>
        public bool Visible { get; set; }
        public DesignFile ActiveDesignFile => File;
        public ModelReference ActiveModelReference => File;
        public Settings ActiveSettings { get; } = new DgnSymbology();
        public CadInputQueue CadInputQueue { get; }

        // The new file is the seed's listing under the new name, written at once.
        public DesignFile CreateDesignFile(string SeedFile, string FileName, bool Overwrite)
        {
            if (!Overwrite && System.IO.File.Exists(FileName)) throw new IOException(FileName + " exists");
            File = new DgnFile(this, SeedFile) { FullName = FileName };
            File.Save();
            return File;
        }

        // The listing has no V7 format and is opened for writing.
        public DesignFile OpenDesignFile(string FileName, bool ReadOnly, MsdV7Action V7Action) => File = new DgnFile(this, FileName);

        public LineElement CreateLineElement1(_Element Template, Point3d[] Vertices) =>
            new DgnElement(this, Template, Vertices.Length == 2 ? MsdElementType.msdElementTypeLine : MsdElementType.msdElementTypeLineString, Vertices);

        public LineElement CreateLineElement2(_Element Template, Point3d StartPoint, Point3d EndPoint) =>
            new DgnElement(this, Template, MsdElementType.msdElementTypeLine, StartPoint, EndPoint);

        public ShapeElement CreateShapeElement1(_Element Template, Point3d[] Vertices, MsdFillMode FillMode) =>
            new DgnElement(this, Template, MsdElementType.msdElementTypeShape, Vertices) { Fill = FillMode };

        public EllipseElement CreateEllipseElement2(_Element Template, Point3d Origin, double PrimaryRadius, double SecondaryRadius, Matrix3d Rotation, MsdFillMode FillMode) =>
            new DgnElement(this, Template, MsdElementType.msdElementTypeEllipse, Origin)
            { Fill = FillMode, R1 = PrimaryRadius, R2 = SecondaryRadius, Angle = Degrees(Rotation) };

        public TextElement CreateTextElement1(_Element Template, string Text, Point3d Origin, Matrix3d Rotation) =>
            new DgnElement(this, Template, MsdElementType.msdElementTypeText, Origin) { Text = Text, Angle = Degrees(Rotation) };

        // Rotation about axis 0, 1 or 2 (X, Y, Z).
        public Matrix3d Matrix3dFromAxisAndRotationAngle(int Axis, double Radians)
        {
            var m = new double[3, 3];
            int i = (Axis + 1) % 3, j = (Axis + 2) % 3;
            m[Axis, Axis] = 1;
            m[i, i] = m[j, j] = Math.Cos(Radians);
            m[j, i] = Math.Sin(Radians);
            m[i, j] = -m[j, i];
            Point3d Row(int r) => new Point3d { X = m[r, 0], Y = m[r, 1], Z = m[r, 2] };
            return new Matrix3d { RowX = Row(0), RowY = Row(1), RowZ = Row(2) };
        }

        // In-plane angle (degrees) of a rotation about Z.
        static double Degrees(Matrix3d m) => Math.Atan2(m.RowY.X, m.RowX.X) * 180 / Math.PI;

        // The settings (view ranges) are kept in the file.
        public void SaveSettings() => File.Save();

        /// <summary>
        /// Only drops the active file, without saving it; MicroStation's Quit ends the application
        /// itself.
        /// </summary>
        public void Quit() => File = null;
    }

    // A level, line style or font, by name.
    public class DgnName : Level, LineStyle, Font
    {
        internal readonly string Name;
        internal DgnName(string name) { Name = name; }
    }

    // Every level number and font name exists; line styles are the eight standard ones "0".."7".
    public class DgnTables : Levels, LineStyles, Fonts
    {
        /// <summary>
        /// Any number yields a level here, so the result is never null; MicroStation returns
        /// Nothing when no level has that number.
        /// </summary>
        public Level FindByNumber(int Number) => new DgnName(Number.ToString());
        public LineStyle this[int Index] => Index >= 1 && Index <= 8 ? new DgnName((Index - 1).ToString()) : throw new ArgumentOutOfRangeException(nameof(Index));
        public Font this[string Name] => new DgnName(Name);
    }

    public class DgnSymbology : Settings
    {
        public int Color { get; set; }
        public Level Level { get; set; } = new DgnName("0");
        public LineStyle LineStyle { get; set; } = new DgnName("0");
        public int LineWeight { get; set; }

        internal void CopyFrom(DgnSymbology s) { Color = s.Color; Level = s.Level; LineStyle = s.LineStyle; LineWeight = s.LineWeight; }
    }

    public class DgnTextStyle : TextStyle
    {
        public Font Font { get; set; } = new DgnName("");
        public double Height { get; set; } = 1;
        public double Width { get; set; } = 1;
        public bool IsBold { get; set; }
        public bool IsItalic { get; set; }
        public bool IsUnderlined { get; set; }
        public MsdTextJustification Justification { get; set; }
        internal DgnTextStyle Clone() => (DgnTextStyle)MemberwiseClone();
    }

    // One element; its symbology comes from the template element, or the active settings when there is none.
    public class DgnElement : DgnSymbology, Element, LineElement, ShapeElement, EllipseElement, TextElement
    {
        internal MsdElementType Type;
        internal Point3d[] Points;
        internal MsdFillMode Fill;
        internal double R1, R2, Angle;
        internal DgnTextStyle Style = new DgnTextStyle();

        internal DgnElement() { }

        internal DgnElement(DgnApplication app, _Element template, MsdElementType type, params Point3d[] points)
        {
            CopyFrom((DgnSymbology)template ?? (DgnSymbology)app.ActiveSettings);
            if (template is DgnElement t && t.Type == MsdElementType.msdElementTypeText) Style = t.Style.Clone();
            Type = type;
            Points = (Point3d[])points.Clone();
        }

        public string Text { get; set; }
        public TextStyle TextStyle => Style;

        public Range3d Range => Box(Outline());

        IEnumerable<Point3d> Outline()
        {
            if (Type != MsdElementType.msdElementTypeEllipse && Type != MsdElementType.msdElementTypeText) return Points;
            var o = Points[0];
            double a = Angle * Math.PI / 180, c = Math.Cos(a), s = Math.Sin(a);
            if (Type == MsdElementType.msdElementTypeEllipse)
            {
                double w = Math.Sqrt(Math.Pow(R1 * c, 2) + Math.Pow(R2 * s, 2)), h = Math.Sqrt(Math.Pow(R1 * s, 2) + Math.Pow(R2 * c, 2));
                return new[] { new Point3d { X = o.X - w, Y = o.Y - h, Z = o.Z }, new Point3d { X = o.X + w, Y = o.Y + h, Z = o.Z } };
            }
            // The text box (width: characters times character width) placed by the justification, then rotated.
            int j = (int)Style.Justification;
            double tw = Text.Length * Style.Width, x0 = -(j / 6) * tw / 2, y0 = (j % 6 - 2) * Style.Height / 2;
            return from x in new[] { x0, x0 + tw }
                   from y in new[] { y0, y0 + Style.Height }
                   select new Point3d { X = o.X + x * c - y * s, Y = o.Y + x * s + y * c, Z = o.Z };
        }

        internal static Range3d Box(IEnumerable<Point3d> p) => new Range3d
        {
            Low = new Point3d { X = p.Min(q => q.X), Y = p.Min(q => q.Y), Z = p.Min(q => q.Z) },
            High = new Point3d { X = p.Max(q => q.X), Y = p.Max(q => q.Y), Z = p.Max(q => q.Z) },
        };

        public _Element Clone()
        {
            var e = (DgnElement)MemberwiseClone();
            e.Points = (Point3d[])Points.Clone();
            e.Style = Style.Clone();
            return e;
        }

        // No display to draw on; the model holds the element itself, so a change needs no rewrite.
        public void Redraw() { }
        public void Rewrite() { }

        // Maps the points; sizes scale by sx (along) and sy (across).
        internal void Transform(Func<Point3d, Point3d> f, double sx, double sy)
        {
            Points = Points.Select(f).ToArray();
            R1 *= sx; R2 *= sy;
            Style.Width *= sx; Style.Height *= sy;
        }

        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        static string Num(double v) => v.ToString("R", Inv);
        internal static string Pts(IEnumerable<Point3d> p) => string.Join(" ", p.Select(q => Num(q.X) + "," + Num(q.Y) + "," + Num(q.Z)));

        internal static Point3d[] ParsePoints(string s) => s.Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries)
            .Select(q => q.Split(',').Select(v => double.Parse(v, Inv)).ToArray())
            .Select(v => new Point3d { X = v[0], Y = v[1], Z = v[2] }).ToArray();

        // One listing line: the type, then key=value fields separated by tabs (text last).
        internal string ToLine()
        {
            var f = new List<string> { Type.ToString().Substring(14), "level=" + ((DgnName)Level).Name, "color=" + Color,
                "weight=" + LineWeight, "style=" + ((DgnName)LineStyle).Name, "points=" + Pts(Points) };
            if (Type == MsdElementType.msdElementTypeShape || Type == MsdElementType.msdElementTypeEllipse) f.Add("fill=" + (int)Fill);
            if (Type == MsdElementType.msdElementTypeEllipse) f.AddRange(new[] { "r1=" + Num(R1), "r2=" + Num(R2) });
            if (Type == MsdElementType.msdElementTypeEllipse || Type == MsdElementType.msdElementTypeText) f.Add("angle=" + Num(Angle));
            if (Type == MsdElementType.msdElementTypeText)
                f.AddRange(new[] { "font=" + ((DgnName)Style.Font).Name, "height=" + Num(Style.Height), "width=" + Num(Style.Width),
                    "bold=" + Style.IsBold, "italic=" + Style.IsItalic, "underlined=" + Style.IsUnderlined,
                    "justification=" + (int)Style.Justification, "text=" + Text });
            return string.Join("\t", f);
        }

        internal static DgnElement Parse(string[] f, Dictionary<string, string> d)
        {
            double D(string k) => d.TryGetValue(k, out var v) ? double.Parse(v, Inv) : 0;
            bool B(string k) => d.TryGetValue(k, out var v) && bool.Parse(v);
            var e = new DgnElement
            {
                Type = (MsdElementType)Enum.Parse(typeof(MsdElementType), "msdElementType" + f[0]),
                Level = new DgnName(d["level"]), Color = (int)D("color"), LineWeight = (int)D("weight"), LineStyle = new DgnName(d["style"]),
                Points = ParsePoints(d["points"]), Fill = (MsdFillMode)(int)D("fill"), R1 = D("r1"), R2 = D("r2"), Angle = D("angle"),
            };
            if (e.Type == MsdElementType.msdElementTypeText)
            {
                e.Text = d["text"];
                e.Style = new DgnTextStyle { Font = new DgnName(d["font"]), Height = D("height"), Width = D("width"),
                    IsBold = B("bold"), IsItalic = B("italic"), IsUnderlined = B("underlined"), Justification = (MsdTextJustification)(int)D("justification") };
            }
            return e;
        }
    }

    // A design file with its one model. Listing lines: elements, and "View" lines for fitted views.
    public class DgnFile : DesignFile, ModelReference
    {
        static readonly DgnTables tables = new DgnTables();
        readonly DgnApplication app;
        internal readonly List<DgnElement> Elements = new List<DgnElement>();
        readonly DgnViews views;

        internal DgnFile(DgnApplication app, string path)
        {
            this.app = app;
            views = new DgnViews(this);
            FullName = path;
            foreach (var line in System.IO.File.ReadAllLines(path).Where(l => l.Trim() != ""))
            {
                var f = line.Split('\t');
                var d = f.Skip(1).Select(p => p.Split(new[] { '=' }, 2)).ToDictionary(p => p[0], p => p[1]);
                if (f[0] == "View") views.List[int.Parse(d["number"]) - 1].Range = DgnElement.Box(DgnElement.ParsePoints(d["range"]));
                else Elements.Add(DgnElement.Parse(f, d));
            }
        }

        public string FullName { get; internal set; }
        public Views Views => views;
        public Levels Levels => tables;
        public LineStyles LineStyles => tables;
        public Fonts Fonts => tables;

        public void Save() => System.IO.File.WriteAllLines(FullName, Elements.Select(e => e.ToLine()).Concat(views.List
            .Where(v => v.Range.HasValue)
            .Select(v => "View\tnumber=" + v.Number + "\trange=" + DgnElement.Pts(new[] { v.Range.Value.Low, v.Range.Value.High }))));

        public void Close() { if (app.File == this) app.File = null; }

        public void AddElement(_Element Element) => Elements.Add((DgnElement)Element);

        public ElementEnumerator Scan(ElementScanCriteria ScanCriteria) =>
            new DgnEnumerator(Elements.Where(((DgnScanCriteria)ScanCriteria).Accepts).ToList());
    }

    public class DgnViews : Views
    {
        internal readonly DgnView[] List;
        internal DgnViews(DgnFile file) { List = Enumerable.Range(1, 8).Select(n => new DgnView(file, n)).ToArray(); }
        public View this[int Index] => List[Index - 1];
    }

    public class DgnView : View
    {
        readonly DgnFile file;
        internal readonly int Number;
        internal Range3d? Range;
        internal DgnView(DgnFile file, int number) { this.file = file; Number = number; }

        // The view's range becomes the range of all elements.
        public void Fit(bool IncludeReferences) =>
            Range = file.Elements.Count == 0 ? (Range3d?)null : DgnElement.Box(file.Elements.SelectMany(e => { var r = e.Range; return new[] { r.Low, r.High }; }));

        /// <summary>
        /// Does nothing, as there is no display; in MicroStation this redraws the view's contents.
        /// </summary>
        public void Redraw() { }
    }

    public class DgnScanCriteria : ElementScanCriteria
    {
        HashSet<MsdElementType> types;
        public void ExcludeAllTypes() => types = new HashSet<MsdElementType>();
        public void IncludeType(MsdElementType Type) => types?.Add(Type);
        internal bool Accepts(DgnElement e) => types == null || types.Contains(e.Type);
    }

    public class DgnEnumerator : ElementEnumerator
    {
        readonly List<DgnElement> items;
        int i = -1;
        internal DgnEnumerator(List<DgnElement> items) { this.items = items; }
        public bool MoveNext() => ++i < items.Count;
        public _Element Current => items[i];
        public void Reset() => i = -1;
    }

    // Key-ins: PLACE FENCE BLOCK (2 points), FENCE SCALE POINTS (origin, reference, target), FENCE MOVE (from, to);
    // LOCK settings leave the command running. The fence takes the elements lying wholly inside it.
    public class DgnInputQueue : CadInputQueue
    {
        readonly DgnApplication app;
        string command;
        readonly List<Point3d> pts = new List<Point3d>();
        Range3d fence;

        internal DgnInputQueue(DgnApplication app) { this.app = app; }

        /// <summary>
        /// JournalOnly is ignored and only the key-ins listed above have an effect; any other
        /// key-in just becomes the current command, and points sent after it pile up unused,
        /// whereas MicroStation runs any valid key-in.
        /// </summary>
        public void SendCommand(string Command, bool JournalOnly)
        {
            var c = Command.Trim().ToUpperInvariant();
            if (c.StartsWith("LOCK ")) return;
            if (!c.StartsWith("XY=")) { command = c; pts.Clear(); return; }
            pts.Add(DgnElement.ParsePoints(c.Substring(3) + ",0")[0]);
            Point3d o = pts[0], p = pts[pts.Count - 1];
            if (command == "PLACE FENCE BLOCK" && pts.Count == 2) fence = DgnElement.Box(pts);
            else if (command == "FENCE SCALE POINTS" && pts.Count == 3)
            {
                double sx = (p.X - o.X) / (pts[1].X - o.X), sy = (p.Y - o.Y) / (pts[1].Y - o.Y);
                Fenced(q => new Point3d { X = o.X + (q.X - o.X) * sx, Y = o.Y + (q.Y - o.Y) * sy, Z = q.Z }, sx, sy);
            }
            else if (command == "FENCE MOVE" && pts.Count == 2)
                Fenced(q => new Point3d { X = q.X + p.X - o.X, Y = q.Y + p.Y - o.Y, Z = q.Z }, 1, 1);
        }

        void Fenced(Func<Point3d, Point3d> f, double sx, double sy)
        {
            foreach (var e in app.File.Elements.Where(e =>
            {
                var r = e.Range;
                return r.Low.X >= fence.Low.X && r.Low.Y >= fence.Low.Y && r.High.X <= fence.High.X && r.High.Y <= fence.High.Y;
            }).ToList())
                e.Transform(f, sx, sy);
        }

        public void SendReset() { command = null; pts.Clear(); }
    }
}
