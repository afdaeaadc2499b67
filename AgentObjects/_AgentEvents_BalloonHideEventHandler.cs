/*
 * Handler signature matching BalloonHide, receiving only the character ID string.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_BalloonHideEventHandler([In, MarshalAs(UnmanagedType.BStr)] string CharacterID);
}
