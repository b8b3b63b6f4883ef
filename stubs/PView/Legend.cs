// Stand-in for GeoMedia's PView legend: entries with their title, style, display mode and the geometries loaded from their recordset.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using NetTopologySuite.Geometries;

namespace PView
{
    public class LegendStandIn : Legend
    {
        public LegendStandIn() => LegendEntries = new LegendEntriesStandIn(this);
        public LegendEntries LegendEntries { get; }
        public Action Changed; // the map view showing the legend redraws
        /// <summary>
        /// Copy, Fit and Refresh throw here, while GeoMedia's legend implements them.
        /// </summary>
        Legend _DGMLegend.Copy() => throw new NotImplementedException();
        void _DGMLegend.Fit() => throw new NotImplementedException();
        void _DGMLegend.Refresh() => throw new NotImplementedException();
    }

    // 1-based; an entry is reached by its position or its title. Entry 1 is the top of the legend.
    public class LegendEntriesStandIn : LegendEntries
    {
        readonly LegendStandIn legend;
        readonly List<LegendEntryStandIn> list = new List<LegendEntryStandIn>();
        public LegendEntriesStandIn(LegendStandIn legend) => this.legend = legend;
        public int Count => list.Count;
        public LegendEntry this[object index] => list[IndexOf(index)];

        public void Append(object LegendEntry, object BeforeIndex = null, object AfterIndex = null)
        {
            var e = (LegendEntryStandIn)LegendEntry;
            e.Legend = legend;
            // AfterIndex is ignored in this stub, unlike GeoMedia, which places the entry after
            // that index.
            list.Insert(BeforeIndex is int i ? Math.Min(Math.Max(i, 1), list.Count + 1) - 1 : list.Count, e);
            legend.Changed?.Invoke();
        }

        public object Remove(object index)
        {
            var e = list[IndexOf(index)];
            list.Remove(e);
            e.Legend = null;
            legend.Changed?.Invoke();
            return e;
        }

        int IndexOf(object index)
        {
            int i = index is string t ? list.FindIndex(e => e.Title == t) : Convert.ToInt32(index) - 1;
            if (i < 0 || i >= list.Count) throw new ArgumentException("No legend entry " + index);
            return i;
        }

        public IEnumerator GetEnumerator() => list.ToList().GetEnumerator();
        /// <summary>
        /// Move throws here, whereas GeoMedia's legend entries collection reorders entries with it.
        /// </summary>
        void _DGMLegendEntries.Move(object LegendEntry, object BeforeIndex, object AfterIndex) => throw new NotImplementedException();
    }

    public class LegendEntryStandIn : LegendEntry
    {
        object style;
        DisplayModeConstants mode = DisplayModeConstants.dgmDisplayMode_Automatic;
        double minScale = DisplayScaleConstants.gmlMinimumDisplayScale, maxScale = DisplayScaleConstants.gmlMaximumDisplayScale;
        internal LegendStandIn Legend;

        public string GeometryFieldName { get; set; }
        public GDO.GRecordset InputRecordset { get; set; }
        public bool Locatable { get; set; }
        public object PropertySet { get; } = new PropertySetStandIn();
        public object Style { get => style; set { style = value; Changed(); } }
        public DisplayModeConstants DisplayMode { get => mode; set { mode = value; Changed(); } }
        public string Title => ((PropertySetStandIn)PropertySet).Get("Title") as string;

        // Row i (from 1) of the recordset as loaded: its geometry (null if none) and that geometry for NetTopologySuite.
        public List<object> Geometries { get; } = new List<object>();
        public List<Geometry> Shapes { get; } = new List<Geometry>();

        public void SetDisplayScaleRange(double Minimum, double Maximum) { minScale = Minimum; maxScale = Maximum; Changed(); }
        public void GetDisplayScaleRange(out double Minimum, out double Maximum) { Minimum = minScale; Maximum = maxScale; }
        public bool IsShownAt(double scale) => mode == DisplayModeConstants.dgmDisplayMode_Automatic
            || mode == DisplayModeConstants.dgmDisplayMode_Zoom && scale >= minScale && scale <= maxScale;

        public void LoadData(object vbForceLoad = null)
        {
            Geometries.Clear();
            Shapes.Clear();
            var rs = InputRecordset;
            if (!(rs.EOF && rs.BOF))
            {
                rs.MoveFirst();
                for (; !rs.EOF; rs.MoveNext())
                {
                    var v = rs.GFields[GeometryFieldName].Value;
                    var g = v is byte[] b ? PBasic.GeometryBlob.FromBytes(b) : v is DBNull ? null : v;
                    Geometries.Add(g);
                    Shapes.Add(g == null ? null : PBasic.NtsGeometry.ToNts(g));
                }
                rs.MoveFirst();
            }
            Changed();
        }

        void Changed() => Legend?.Changed?.Invoke();
        /// <summary>
        /// Copy, DisplayCopy, GroupCopy and ValidateSource throw in this stub, while GeoMedia's
        /// legend entry implements them.
        /// </summary>
        object _DGMLegendEntry.Copy() => throw new NotImplementedException();
        LegendEntry _DGMLegendEntry.DisplayCopy() => throw new NotImplementedException();
        LegendEntry _DGMLegendEntry.GroupCopy() => throw new NotImplementedException();
        bool _DGMLegendEntry.ValidateSource() => throw new NotImplementedException();
    }

    // The entry's properties (GMProperty objects: Name, Value).
    public class PropertySetStandIn
    {
        readonly List<object> props = new List<object>();
        public void Append(object prop) => props.Add(prop);
        internal object Get(string name) => props.Where(p => Prop(p, "Name") as string == name).Select(p => Prop(p, "Value")).LastOrDefault();
        static object Prop(object o, string name) => o.GetType().GetProperty(name).GetValue(o);
    }

    // An object found by locating: a row of a legend entry, with that row's geometry; Recordset is positioned at the row.
    public class LocatedObjectStandIn
    {
        readonly LegendEntryStandIn entry;
        readonly int row;
        public LocatedObjectStandIn(LegendEntryStandIn entry, int row) { this.entry = entry; this.row = row; }
        public object Geometry => entry.Geometries[row - 1];
        public object Bookmark => row;
        public GDO.GRecordset Recordset
        {
            get
            {
                var rs = entry.InputRecordset;
                rs.MoveFirst();
                for (int i = 1; i < row; i++) rs.MoveNext();
                return rs;
            }
        }
        public override bool Equals(object o) => o is LocatedObjectStandIn l && l.entry == entry && l.row == row;
        public override int GetHashCode() => entry.GetHashCode() ^ row;
    }

    // The highlighted or selected objects of a map view, drawn in their display colour.
    public class DisplayedObjectsStandIn : DisplayedObjects
    {
        readonly List<object> items = new List<object>();
        public Action Changed;
        public int DisplayColor { get; private set; }
        public DisplayedObjectsStandIn(int color) => DisplayColor = color;
        public int Count => items.Count;
        public void SetDisplayColor(int displayColor) { DisplayColor = displayColor; Changed?.Invoke(); }
        public object Item(object index) => items[Convert.ToInt32(index) - 1];
        public void Add(object pGMObject) { items.Add(pGMObject); Changed?.Invoke(); }
        public void Remove(object pGMObject) { items.Remove(pGMObject); Changed?.Invoke(); }
        public void Clear() { items.Clear(); Changed?.Invoke(); }
        public void IsMember(object pGMObject, out bool pMember) => pMember = items.Contains(pGMObject);
        public IEnumerator GetEnumerator() => items.ToList().GetEnumerator();
        /// <summary>
        /// GetRange throws here, unlike GeoMedia, which returns the extent of the displayed
        /// objects.
        /// </summary>
        void _DGMDisplayedObjects.GetRange(out double x1, out double y1, out double z1, out double x2, out double y2, out double z2) => throw new NotImplementedException();
    }
}
