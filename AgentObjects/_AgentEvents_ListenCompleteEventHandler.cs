/*
 * Handler signature matching ListenComplete, receiving the character ID and a short Cause.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_ListenCompleteEventHandler([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In] short Cause);
}
