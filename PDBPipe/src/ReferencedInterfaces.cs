/*
 * Declares interfaces with no members of their own; this GMProperty is a type distinct from
 * PClient.GMProperty.
 */
namespace PDBPipe
{
    public interface IGMCustomFieldsPipe { }
    public interface DGMFunctionalAttributesPipe { }
    public interface _TraversalExtensionInit { }

    public interface AddFieldsPipe : DGMAddFieldsPipe { }
    public interface Query { }
    public interface QueryFolder { }
    public interface SortKey { }
    public interface GMProperty { }
}
