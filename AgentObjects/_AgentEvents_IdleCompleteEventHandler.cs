/*
 * Handler signature matching IdleComplete, receiving just the character ID string.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_IdleCompleteEventHandler([In, MarshalAs(UnmanagedType.BStr)] string CharacterID);
}
