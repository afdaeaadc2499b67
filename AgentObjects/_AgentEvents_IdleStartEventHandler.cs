/*
 * Handler signature matching IdleStart, receiving just the character ID string.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_IdleStartEventHandler([In, MarshalAs(UnmanagedType.BStr)] string CharacterID);
}
