/*
 * Handler signature matching DragStart, sharing Click's list of ID, Button, Shift and point.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_DragStartEventHandler([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In] short Button, [In] short Shift, [In] short x, [In] short y);
}
