/*
 * Handler signature matching BalloonShow, receiving only a character ID string.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_BalloonShowEventHandler([In, MarshalAs(UnmanagedType.BStr)] string CharacterID);
}
