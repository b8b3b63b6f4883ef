// Stand-in for GeoMedia's PView style service: style definitions of the four types the program asks for, with their properties.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;

namespace PView
{
    public class StyleServiceStandIn : StyleService
    {
        // An Area Style holds its border line style in StyleDefinitions(0).StyleDefinitions(0), its fill in (1)(0).
        public void GetStyle(string bstrStyleType, out StyleDefinition ppStyleDefinition)
        {
            StyleDefinitionStandIn Def(string type, params object[] props)
            {
                var d = new StyleDefinitionStandIn(type);
                for (int i = 0; i < props.Length; i += 2) d.StyleProperties[props[i]].Value = props[i + 1];
                return d;
            }
            StyleDefinitionStandIn Line() => Def("Simple Line Style", "Width", 30, "Color", 0, "SequenceType", 0);
            StyleDefinitionStandIn Holder(StyleDefinitionStandIn child) { var d = Def("Group"); d.StyleDefinitions.Append(child); return d; }
            switch (bstrStyleType)
            {
                case "Simple Line Style": ppStyleDefinition = Line(); break;
                case "Text Style": ppStyleDefinition = Def(bstrStyleType, "FontName", "Tahoma", "FontSize", 400, "Color", 0); break;
                case "Symbol Style": ppStyleDefinition = Def(bstrStyleType, "Size", 200, "OverrideColor", 0); break;
                case "Area Style":
                    var area = Def(bstrStyleType);
                    area.StyleDefinitions.Append(Holder(Line()));
                    area.StyleDefinitions.Append(Holder(Def("Simple Fill Style", "Color", 0, "Displayable", false, "FillType", -1)));
                    ppStyleDefinition = area;
                    break;
                default: throw new ArgumentException("Unknown style type " + bstrStyleType);
            }
        }
        /// <summary>
        /// These three members throw NotImplementedException in this stub, whereas the GeoMedia
        /// style service answers them.
        /// </summary>
        void IStyleService.GetStyleTypes(out object pvListOfStyleTypes) => throw new NotImplementedException();
        void IStyleService.GetStyleDescription(string bstrStyleType, out string pbstrDescription) => throw new NotImplementedException();
        void IStyleService.GetStyleHelpInformation(string bstrStyleType, string bstrControlType, out string pbstrHelpFileName, out int plHelpID) => throw new NotImplementedException();
    }

    public class StyleDefinitionStandIn : StyleDefinition
    {
        public StyleDefinitionStandIn(string type) => Type = type;
        public string Type { get; }
        public StyleDefinitions StyleDefinitions { get; } = new StyleDefinitionsStandIn();
        public StyleProperties StyleProperties { get; } = new StylePropertiesStandIn();
        StyleDefinition _StyleDefinition.CreateLink() => throw new NotImplementedException();
        StyleDefinition _StyleDefinition.Copy() => throw new NotImplementedException();
    }

    // 0-based, as the program reads them.
    public class StyleDefinitionsStandIn : StyleDefinitions
    {
        readonly List<StyleDefinition> list = new List<StyleDefinition>();
        public StyleDefinition this[object index] => list[Convert.ToInt32(index)];
        public void Append(StyleDefinition pStyleDefinition, object vBeforeIndex = null) => list.Add(pStyleDefinition);
        public IEnumerator GetEnumerator() => list.GetEnumerator();
        StyleDefinition _StyleDefinitions.Remove(object vIndex) => throw new NotImplementedException();
    }

    // By name; a name not there yet is added.
    public class StylePropertiesStandIn : StyleProperties
    {
        readonly Dictionary<string, StyleProperty> props = new Dictionary<string, StyleProperty>();
        public StyleProperty this[object index] => props.TryGetValue((string)index, out var p) ? p : Add((string)index);
        public StyleProperty Add(string bstrName) => props[bstrName] = new StylePropertyStandIn();
        public IEnumerator GetEnumerator() => props.Values.ToList().GetEnumerator();
        void _StyleProperties.Delete(object vIndex) => throw new NotImplementedException();
    }

    public class StylePropertyStandIn : StyleProperty { public object Value { get; set; } }
}
