/*
 * Handler signature matching HelpComplete: character ID, a Name string and a short Cause.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_HelpCompleteEventHandler([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In, MarshalAs(UnmanagedType.BStr)] string Name, [In] short Cause);
}
