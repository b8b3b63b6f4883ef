// Stand-in for GeoMedia's PView located-objects collection: the objects a locate found, 1-based.
using System.Collections;
using System.Collections.Generic;

namespace PView
{
    public class LocatedObjectsCollectionStandIn : LocatedObjectsCollection
    {
        readonly List<object> items = new List<object>();
        public int MaxNumOfObjects { get; set; } = -1;
        public int Count => items.Count;
        public object Item(object index) => items[System.Convert.ToInt32(index) - 1];
        public void Add(object pObject) { if (MaxNumOfObjects < 0 || items.Count < MaxNumOfObjects) items.Add(pObject); }
        public void Delete(object pObject) => items.Remove(pObject);
        public void Clear() => items.Clear();
        public bool IsMember(object pObject) => items.Contains(pObject);
        public IEnumerator GetEnumerator() => items.GetEnumerator();
    }
}
