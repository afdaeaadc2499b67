/*
 * Handler signature matching ActiveClientChange: a character ID plus the Active flag.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_ActiveClientChangeEventHandler([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In] bool Active);
}
