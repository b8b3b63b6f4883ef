// Stand-in for GeoMedia's map view control: draws the legend and the services' geometries, keeps range and scale, locates objects.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using Coordinate = NetTopologySuite.Geometries.Coordinate;
using Envelope = NetTopologySuite.Geometries.Envelope;
using PBasic;
using PView;
using Point = PBasic.point;

namespace MapviewLib
{
    // World units are metres; DisplayScale is the scale on a 96 dpi screen. Legend entry 1 is drawn last (on top).
    [Guid("47E3FD0D-88A2-11CF-A17B-08003606E802")]
    public class GMMapViewStandIn : Control, GMMapView, IMapViewStandIn
    {
        const double PixelsPerMetre = 96 / 0.0254;
        double cx, cy, upp = 1; // centre and world units per pixel
        Legend legend;
        int pointer = 126;
        readonly List<IMapGraphics> graphics = new List<IMapGraphics>();

        public GMMapViewStandIn()
        {
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            HighlightedObjects = new DisplayedObjectsStandIn(0xFFFF) { Changed = Invalidate };
            MapViewSelectedObjects = new DisplayedObjectsStandIn(0xFF) { Changed = Invalidate };
        }

        public Legend Legend
        {
            get => legend;
            set { legend = value; ((LegendStandIn)value).Changed = Invalidate; Invalidate(); }
        }
        public DisplayedObjects HighlightedObjects { get; set; }
        public DisplayedObjects MapViewSelectedObjects { get; set; }
        public int HighlightColor { get => ((DisplayedObjectsStandIn)HighlightedObjects).DisplayColor; set => HighlightedObjects.SetDisplayColor(value); }
        public int SelectColor { get => ((DisplayedObjectsStandIn)MapViewSelectedObjects).DisplayColor; set => MapViewSelectedObjects.SetDisplayColor(value); }
        public int BackgroundColor { get => ColorTranslator.ToOle(BackColor); set => BackColor = Rgb(value); }
        public object Dispatch { get => this; set => throw new NotImplementedException(); }
        public PCSS.CoordSystemsMgr CoordSystemsMgr { get; set; }
        public double ZoomFactor { get; set; } = 2;
        public int LocateTolerance { get; set; } = 3;
        public double DefaultZ { get; set; }
        public bool PreserveMapScaleWhenResizing { get; set; }
        public int SelectBehavior { get; set; }
        public double SelectBehaviorZoomFactor { get; set; }
        public int SelectBehaviorConditions { get; set; }
        public bool ConsumedEvent { get; set; }
        public double DisplayScale { get => upp * PixelsPerMetre; set { upp = value / PixelsPerMetre; Invalidate(); } }
        public int MousePointer
        {
            get => pointer;
            set { pointer = value; Cursor = value == 126 ? Cursors.Default : value == 171 ? Cursors.SizeAll : Cursors.Cross; }
        }

        double W => Math.Max(1, ClientSize.Width);
        double H => Math.Max(1, ClientSize.Height);

        public int Fit()
        {
            var env = new Envelope();
            if (legend != null)
                foreach (LegendEntryStandIn e in legend.LegendEntries)
                    if (e.DisplayMode != DisplayModeConstants.dgmDisplayMode_Off)
                        foreach (var s in e.Shapes) if (s != null) env.ExpandToInclude(s.EnvelopeInternal);
            if (!env.IsNull) Show(env, 1.1);
            return 0;
        }

        public int ZoomRectangle(double x1, double y1, double z1, double x2, double y2, double z2, double x3, double y3, double z3, double x4, double y4, double z4)
        {
            var env = new Envelope(x1, x3, y1, y3);
            env.ExpandToInclude(x2, y2);
            env.ExpandToInclude(x4, y4);
            Show(env, 1);
            return 0;
        }

        void Show(Envelope env, double margin)
        {
            cx = env.Centre.X;
            cy = env.Centre.Y;
            if (env.Width > 0 || env.Height > 0) upp = Math.Max(env.Width / W, env.Height / H) * margin;
            Invalidate();
        }

        // About the view's centre, or about the point: moved to the centre, or kept under the cursor.
        public int Zoom(bool bZoomOut, bool bZoomOnCntrPoint, double zoomPointX, double zoomPointY, double zoomPointZ, object bMoveToCenter)
        {
            double f = bZoomOut ? ZoomFactor : 1 / ZoomFactor;
            if (!bZoomOnCntrPoint)
            {
                if (bMoveToCenter is bool m && m) { cx = zoomPointX; cy = zoomPointY; }
                else { cx = zoomPointX + (cx - zoomPointX) * f; cy = zoomPointY + (cy - zoomPointY) * f; }
            }
            upp *= f;
            Invalidate();
            return 0;
        }

        // Moves the map's contents by the world distance.
        public int Pan(double deltaX, double deltaY, double deltaZ) { cx -= deltaX; cy -= deltaY; Invalidate(); return 0; }
        public int Center(double x, double y, double z) { cx = x; cy = y; Invalidate(); return 0; }
        public int Refresh(object bRedrawAll) { Invalidate(); return 0; }

        public int GetRange(ref double x1, ref double y1, ref double z1, ref double x2, ref double y2, ref double z2)
        {
            x1 = cx - W / 2 * upp; x2 = cx + W / 2 * upp;
            y1 = cy - H / 2 * upp; y2 = cy + H / 2 * upp;
            z1 = z2 = DefaultZ;
            return 0;
        }

        public int WindowToWorld(int windowX, int windowY, ref double worldX, ref double worldY, ref double worldZ)
        {
            worldX = cx + (windowX - W / 2) * upp;
            worldY = cy - (windowY - H / 2) * upp;
            worldZ = DefaultZ;
            return 0;
        }

        public int WorldToWindow(double worldX, double worldY, double worldZ, ref int windowX, ref int windowY)
        {
            windowX = (int)Math.Round(X(worldX));
            windowY = (int)Math.Round(Y(worldY));
            return 0;
        }

        float X(double x) => (float)((x - cx) / upp + W / 2);
        float Y(double y) => (float)(H / 2 - (y - cy) / upp);
        PointF P(Point p) => new PointF(X(p.X), Y(p.Y));

        // The objects of the locatable, displayed entries within the tolerance, top entry first, nearest first within an entry.
        public void Locate(Point at, int pixelTolerance, object locatedObjects)
        {
            var found = (LocatedObjectsCollectionStandIn)locatedObjects;
            var p = NtsGeometry.Factory.CreatePoint(new Coordinate(at.X, at.Y));
            if (legend == null) return;
            foreach (LegendEntryStandIn e in legend.LegendEntries)
                if (e.Locatable && e.IsShownAt(DisplayScale))
                    foreach (var row in e.Shapes.Select((s, i) => (s, i)).Where(r => r.s != null && r.s.IsWithinDistance(p, pixelTolerance * upp)).OrderBy(r => r.s.Distance(p)))
                        found.Add(new LocatedObjectStandIn(e, row.i + 1));
        }

        public void Redraw(IMapGraphics source)
        {
            graphics.Remove(source);
            if (source.MapView == this) graphics.Add(source);
            Invalidate();
        }

        protected override void OnMouseDown(MouseEventArgs e) { Focus(); base.OnMouseDown(e); }

        protected override void OnPaint(PaintEventArgs pe)
        {
            var g = pe.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            var view = new Envelope(cx - W / 2 * upp, cx + W / 2 * upp, cy - H / 2 * upp, cy + H / 2 * upp);
            if (legend != null)
                foreach (var e in legend.LegendEntries.Cast<LegendEntryStandIn>().Reverse().Where(e => e.IsShownAt(DisplayScale)))
                    using (var look = new Look(e.Style))
                        for (int i = 0; i < e.Geometries.Count; i++)
                            if (e.Shapes[i] != null && view.Intersects(e.Shapes[i].EnvelopeInternal)) Draw(g, e.Geometries[i], look);
            foreach (var source in graphics.ToList())
                foreach (var item in source.Graphics)
                    using (var look = new Look(item.Value)) Draw(g, item.Key, look);
            foreach (DisplayedObjectsStandIn set in new[] { HighlightedObjects, MapViewSelectedObjects })
                using (var look = new Look(Rgb(set.DisplayColor)))
                    foreach (LocatedObjectStandIn o in set) Draw(g, o.Geometry, look);
        }

        void Draw(Graphics g, object geometry, Look look)
        {
            switch (geometry)
            {
                case TextPointGeometry t:
                    var at = P(t.Origin);
                    var size = g.MeasureString(t.Text, look.Font);
                    var sf = new StringFormat { Alignment = StringAlignment.Center };
                    g.DrawString(t.Text, look.Font, look.TextBrush, new RectangleF(at.X - size.Width / 2, at.Y - size.Height / 2, size.Width, size.Height), sf);
                    break;
                case PointGeometry p:
                    var c = P(p.Origin);
                    g.FillEllipse(look.TextBrush, c.X - look.Symbol / 2, c.Y - look.Symbol / 2, look.Symbol, look.Symbol);
                    break;
                case LineGeometry l: g.DrawLine(look.Pen, P(l.Start), P(l.End)); break;
                case PolylineGeometry l: if (l.Points.Count > 1) g.DrawLines(look.Pen, Pts(l.Points)); break;
                case PolygonGeometry a: Area(g, look, a); break;
                case BoundaryGeometry b: Area(g, look, b.Exterior); foreach (var h in Holes(b)) Area(g, look, h); break;
                case GeometryCollection gc: for (int i = 1; i <= gc.Count; i++) Draw(g, gc[i], look); break;
                case ArcGeometry _: g.DrawLines(look.Pen, NtsGeometry.ToNts(geometry).Coordinates.Select(k => new PointF(X(k.X), Y(k.Y))).ToArray()); break;
            }
        }

        static IEnumerable<object> Holes(BoundaryGeometry b) { for (int i = 1; i <= b.Holes.Count; i++) yield return b.Holes[i]; }

        void Area(Graphics g, Look look, object polygon)
        {
            var pts = Pts(((PolygonGeometry)polygon).Points);
            if (pts.Length > 2 && look.Fill != null) g.FillPolygon(look.Fill, pts);
            if (pts.Length > 1) g.DrawPolygon(look.Pen, pts);
        }

        PointF[] Pts(Points ps) => Enumerable.Range(1, ps.Count).Select(i => P(ps[i])).ToArray();

        static Color Rgb(int c) => Color.FromArgb(c & 0xFF, (c >> 8) & 0xFF, (c >> 16) & 0xFF);

        // Pen, fill, font and symbol of a style (widths and sizes in 1/100 mm); a colour alone makes the selection look.
        class Look : IDisposable
        {
            const float PxPerUnit = 96 / 2540f;
            public Pen Pen;
            public Brush Fill, TextBrush;
            public Font Font;
            public float Symbol = 8;

            public Look(Color selection)
            {
                Pen = new Pen(selection, 3);
                Fill = new SolidBrush(Color.FromArgb(70, selection));
                TextBrush = new SolidBrush(selection);
                Font = new Font("Tahoma", 15, FontStyle.Bold, GraphicsUnit.Pixel);
            }

            public Look(object style)
            {
                var s = style as StyleDefinitionStandIn;
                if (s?.Type != "Simple Line Style" && s?.Type != "Area Style") Pen = new Pen(Color.Black);
                if (s?.Type != "Text Style" && s?.Type != "Symbol Style") TextBrush = new SolidBrush(Color.Black);
                Font = new Font(s?.Type == "Text Style" ? (string)Get(s, "FontName") : "Tahoma", s?.Type == "Text Style" ? Size(s, "FontSize") : 12, GraphicsUnit.Pixel);
                switch (s?.Type)
                {
                    case "Simple Line Style": Line(s); break;
                    case "Text Style": TextBrush = new SolidBrush(Rgb(Convert.ToInt32(Get(s, "Color")))); break;
                    case "Symbol Style":
                        Symbol = Size(s, "Size");
                        TextBrush = new SolidBrush(Rgb(Convert.ToInt32(Get(s, "OverrideColor"))));
                        break;
                    case "Area Style":
                        Line(s.StyleDefinitions[0].StyleDefinitions[0]);
                        var f = s.StyleDefinitions[1].StyleDefinitions[0];
                        var color = Rgb(Convert.ToInt32(Get(f, "Color")));
                        int type = Convert.ToInt32(Get(f, "FillType"));
                        if (Convert.ToBoolean(Get(f, "Displayable")))
                            Fill = type < 0 ? new SolidBrush(color) : (Brush)new HatchBrush(type < 6 ? Hatches[type] : HatchStyle.Percent50, color, Color.Transparent);
                        break;
                }
            }

            static readonly HatchStyle[] Hatches = { HatchStyle.Horizontal, HatchStyle.Vertical, HatchStyle.ForwardDiagonal, HatchStyle.BackwardDiagonal, HatchStyle.Cross, HatchStyle.DiagonalCross };
            static object Get(StyleDefinition s, string name) => s.StyleProperties[name].Value;
            static float Size(StyleDefinition s, string name) => Math.Max(1, Convert.ToSingle(Get(s, name)) * PxPerUnit);

            void Line(StyleDefinition s)
            {
                Pen = new Pen(Rgb(Convert.ToInt32(Get(s, "Color"))), Size(s, "Width"));
                int seq = Convert.ToInt32(Get(s, "SequenceType"));
                if (seq != 0) Pen.DashStyle = seq == 1 ? DashStyle.Dot : DashStyle.Dash;
            }

            public void Dispose() { Pen.Dispose(); Fill?.Dispose(); TextBrush.Dispose(); Font.Dispose(); }
        }

        /// <summary>
        /// Unlike GeoMedia's map view, every member from here on throws NotImplementedException, so
        /// rotation, previous view, printing and the distance conversions are not available in this
        /// stub.
        /// </summary>
        object _DMapview.Parent { get => throw new NotImplementedException(); set => throw new NotImplementedException(); }
        int _DMapview.HWnd { get => throw new NotImplementedException(); set => throw new NotImplementedException(); }
        string _DMapview.CustomCursorFilename { get => throw new NotImplementedException(); set => throw new NotImplementedException(); }
        double _DMapview.Rotation { get => throw new NotImplementedException(); set => throw new NotImplementedException(); }
        string _DMapview.RenderObjectName { get => throw new NotImplementedException(); set => throw new NotImplementedException(); }
        bool _DMapview.SendMouseEventToOS { get => throw new NotImplementedException(); set => throw new NotImplementedException(); }
        int _DMapview.ZoomArea(double x1, double y1, double z1, double x2, double y2, double z2) => throw new NotImplementedException();
        int _DMapview.Rotate(double angle) => throw new NotImplementedException();
        int _DMapview.GetViewMatrix(ref double transX, ref double transY, ref double scaling) => throw new NotImplementedException();
        int _DMapview.PreviousView() => throw new NotImplementedException();
        int _DMapview.BeginDynamic() => throw new NotImplementedException();
        int _DMapview.EndDynamic() => throw new NotImplementedException();
        int _DMapview.FitSelectedObjects(object ZoomFactor) => throw new NotImplementedException();
        int _DMapview.CenterSelectedObjects() => throw new NotImplementedException();
        int _DMapview.BroadcastWorldPoint(int nMsg, int nMetaKeyFlag, double worldX, double worldY, double worldZ, object bMoveCursor) => throw new NotImplementedException();
        int _DMapview.ExecutePrint(object preferenceSet, object scaleBar, object northArrow, object outFile, object interruptDialog, object legendView) => throw new NotImplementedException();
        int _DMapview.WindowDistanceToWorldDistance(double dWindowDistance, ref double dWorldDistance) => throw new NotImplementedException();
        int _DMapview.WorldDistanceToWindowDistance(double dWorldDistance, ref double dWindowDistance) => throw new NotImplementedException();
        int _DMapview.FitSelectedLegendEntries() => throw new NotImplementedException();
        void _DMapview.AboutBox() => throw new NotImplementedException();
    }
}
