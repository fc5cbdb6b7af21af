namespace AxBrowse
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The repository browser control's interface, as the wrapper AxAxBrowse.AxAxBrowser calls it
    /// (its interop library is not in the repository).
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _AxBrowser
    {
        void InitBrowser(ref RepositoryTypeLib.IRepositoryObject theReposObject, ref object vCMHandle);
    }

    /// <summary>
    /// The control's event interface; the wrapper's multicaster handles none of its events.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __AxBrowser
    {
    }
}

namespace RepositoryTypeLib
{
    /// <summary>
    /// A repository object handed to the browser; the wrapper passes it through unopened.
    /// </summary>
    public interface IRepositoryObject
    {
    }
}
