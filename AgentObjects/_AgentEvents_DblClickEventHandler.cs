/*
 * Handler signature matching DblClick, with the same five parameters Click passes.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_DblClickEventHandler([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In] short Button, [In] short Shift, [In] short x, [In] short y);
}
