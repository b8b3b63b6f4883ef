// Stand-in for GeoMedia's graphics text pipe: a text point per input row, its text the template with the row's [FIELD] values.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using PBasic;

namespace GMService
{
    public class GraphicsTextPipeStandIn : GraphicsTextPipe
    {
        GRecordset output;

        public TextAlignConstants Alignment { get; set; }
        public TextPlacementModeConstants PointPlacementMode { get; set; }
        public string StringContent { get; set; }
        public string InputGeometryFieldName { get; set; }
        public GRecordset InputRecordset { get; set; }
        public string OutputGeometryFieldName { get; set; }

        // The input's fields and the text point, placed (as its pivot) at the centre of the row's geometry.
        public GRecordset OutputRecordset => output ?? (output = GRecordsetStandIn.Derived(InputRecordset, new[] { OutputGeometryFieldName }, new short[] { 32 }, Text));

        IEnumerable<object[]> Text()
        {
            var f = InputRecordset.GFields;
            var names = f.Cast<GField>().Select(x => x.Name).ToList();
            var c = NtsGeometry.FromBlob(f[InputGeometryFieldName].Value as byte[]).InteriorPoint.Coordinate;
            var t = new TextPointGeometryClass { Alignment = (int)Alignment };
            t.Origin.X = c.X;
            t.Origin.Y = c.Y;
            // A name that is not a field of the input stays as written.
            t.Text = Regex.Replace(StringContent, @"\[([^\]]*)\]", m => names.Contains(m.Groups[1].Value, StringComparer.OrdinalIgnoreCase) ? Convert.ToString(f[m.Groups[1].Value].Value) : m.Value);
            yield return new object[] { GeometryBlob.ToBytes(t) };
        }
    }
}
