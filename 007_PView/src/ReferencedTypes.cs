namespace PView
{
    public interface AnimationProperty { }
    public interface StyleFolder { }
    public interface StyleProperty
    {
        object Value { get; set; }
    }
    public interface LocatedObjectsCollection : DGMLocatedObjectsCollection { }
    public enum PointModeConstants { }
}
