/*
 * Handler signature matching ListenStart, receiving just the character ID string.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_ListenStartEventHandler([In, MarshalAs(UnmanagedType.BStr)] string CharacterID);
}
