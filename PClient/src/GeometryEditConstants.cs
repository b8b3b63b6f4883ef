/*
 * Defines four short geometry-edit operation codes, numbered zero through three, on an
 * uninstantiable class.
 */
namespace PClient {
    public abstract class GeometryEditConstants {
        
        public const short gmgeMoveGeometry = 0;
        
        public const short gmgeMoveKeypoint = 1;
        
        public const short gmgeInsertVertex = 2;
        
        public const short gmgeDeleteSelectedVertices = 3;
    }
}
