// Stand-in for GeoMedia's PClient property object: a name with its value.
namespace PClient
{
    public class GMPropertyStandIn : GMProperty
    {
        public string Name { get; set; }
        public object Value { get; set; }
    }
}
