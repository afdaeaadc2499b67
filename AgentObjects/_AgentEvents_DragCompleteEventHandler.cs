/*
 * Handler signature matching DragComplete: character ID, Button, Shift and the x, y point as
 * shorts.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_DragCompleteEventHandler([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In] short Button, [In] short Shift, [In] short x, [In] short y);
}
