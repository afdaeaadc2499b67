/*
 * Handler signature matching Click: character ID, Button, Shift, then x and y as shorts.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_ClickEventHandler([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In] short Button, [In] short Shift, [In] short x, [In] short y);
}
