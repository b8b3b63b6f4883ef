/*
 * Declares the managed types a client uses to drive a DGN design application. Application is the
 * root: it exposes the active design file, model, settings and command queue, and it has factories
 * that build line, shape, ellipse and text elements from a template element plus geometry. A built
 * element is handed to ModelReference.AddElement, and Scan with an ElementScanCriteria yields an
 * ElementEnumerator. Settings and _Element carry the same four symbology properties: Color, Level,
 * LineStyle and LineWeight. Each enum declares only a few members, all with explicit values.
 */
namespace MicroStationDGN
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The values are explicit and not contiguous, so IncludeType receives these exact numbers, and
    /// a new member must use its own numeric code rather than the next integer.
    /// </summary>
    public enum MsdElementType
    {
        msdElementTypeLine = 3,
        msdElementTypeLineString = 4,
        msdElementTypeShape = 6,
        msdElementTypeEllipse = 15,
        msdElementTypeText = 17,
    }
    // Left/centre/right = 0/6/12, plus top/centre/bottom = 0/1/2.
    public enum MsdTextJustification
    {
        msdTextJustificationLeftTop = 0,
        /// <summary>
        /// Centre column 6 plus centre row 1 gives 7.
        /// </summary>
        msdTextJustificationCenterCenter = 7,
        /// <summary>
        /// Centre column 6 plus bottom row 2 gives 8.
        /// </summary>
        msdTextJustificationCenterBottom = 8,
        /// <summary>
        /// Right column 12 plus centre row 1 gives 13.
        /// </summary>
        msdTextJustificationRightCenter = 13,
    }
    public enum MsdV7Action
    {
        msdV7ActionReadOnly = 1,
    }
    /// <summary>
    /// Sequential layout with 4-byte packing keeps Low ahead of High in memory. _Element.Range
    /// returns this struct by value.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    public struct Range3d
    {
        public Point3d Low;
        public Point3d High;
    }
    /// <summary>
    /// CoClass names DgnApplication as the class that implements this interface.
    /// </summary>
    [CoClass(typeof(DgnApplication))]
    public interface Application
    {
        bool Visible { get; set; }
        DesignFile ActiveDesignFile { get; }
        ModelReference ActiveModelReference { get; }
        Settings ActiveSettings { get; }
        CadInputQueue CadInputQueue { get; }
        DesignFile CreateDesignFile(string SeedFile, string FileName, bool Overwrite);
        DesignFile OpenDesignFile(string FileName, bool ReadOnly, MsdV7Action V7Action);
        /// <summary>
        /// This overload takes a vertex array, while CreateLineElement2 takes exactly two
        /// endpoints.
        /// </summary>
        LineElement CreateLineElement1(_Element Template, Point3d[] Vertices);
        LineElement CreateLineElement2(_Element Template, Point3d StartPoint, Point3d EndPoint);
        ShapeElement CreateShapeElement1(_Element Template, Point3d[] Vertices, MsdFillMode FillMode);
        EllipseElement CreateEllipseElement2(_Element Template, Point3d Origin, double PrimaryRadius, double SecondaryRadius, Matrix3d Rotation, MsdFillMode FillMode);
        /// <summary>
        /// The Matrix3d values passed as Rotation here and to CreateEllipseElement2 are of the type
        /// that Matrix3dFromAxisAndRotationAngle returns.
        /// </summary>
        TextElement CreateTextElement1(_Element Template, string Text, Point3d Origin, Matrix3d Rotation);
        Matrix3d Matrix3dFromAxisAndRotationAngle(int Axis, double Radians);
        void SaveSettings();
        void Quit();
    }
    public interface DesignFile
    {
        string FullName { get; }
        Views Views { get; }
        Levels Levels { get; }
        LineStyles LineStyles { get; }
        Fonts Fonts { get; }
        void Save();
        void Close();
    }
    public interface ModelReference
    {
        void AddElement(_Element Element);
        ElementEnumerator Scan(ElementScanCriteria ScanCriteria);
    }
    public interface Settings
    {
        int Color { get; set; }
        Level Level { get; set; }
        LineStyle LineStyle { get; set; }
        int LineWeight { get; set; }
    }
    public interface CadInputQueue
    {
        void SendCommand(string Command, bool JournalOnly);
        void SendReset();
    }
    public interface Views
    {
        View this[int Index] { get; }
    }
    public interface View
    {
        void Fit(bool IncludeReferences);
        void Redraw();
    }
    public interface Levels
    {
        Level FindByNumber(int Number);
    }
    public interface Level
    {
    }
    public interface LineStyles
    {
        LineStyle this[int Index] { get; }
    }
    public interface Fonts
    {
        Font this[string Name] { get; }
    }
    public interface Font
    {
    }
    public interface _Element
    {
        int Color { get; set; }
        Level Level { get; set; }
        LineStyle LineStyle { get; set; }
        int LineWeight { get; set; }
        Range3d Range { get; }
        _Element Clone();
        void Redraw();
        void Rewrite();
    }
    public interface Element : _Element
    {
    }
    public interface LineElement : _Element
    {
    }
    public interface ShapeElement : _Element
    {
    }
    public interface EllipseElement : _Element
    {
    }
    /// <summary>
    /// TextStyle has only a getter, so text formatting is changed through the style's own setters
    /// rather than by assigning a new style.
    /// </summary>
    public interface TextElement : _Element
    {
        string Text { get; set; }
        TextStyle TextStyle { get; }
    }
    public interface TextStyle
    {
        Font Font { get; set; }
        double Height { get; set; }
        double Width { get; set; }
        bool IsBold { get; set; }
        bool IsItalic { get; set; }
        bool IsUnderlined { get; set; }
        MsdTextJustification Justification { get; set; }
    }
    /// <summary>
    /// CoClass names DgnScanCriteria as the implementing class for the criteria object that Scan
    /// takes.
    /// </summary>
    [CoClass(typeof(DgnScanCriteria))]
    public interface ElementScanCriteria
    {
        void ExcludeAllTypes();
        void IncludeType(MsdElementType Type);
    }
}
