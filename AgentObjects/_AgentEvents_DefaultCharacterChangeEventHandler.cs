/*
 * Handler signature for DefaultCharacterChange, which passes a GUID string, not a character ID.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_DefaultCharacterChangeEventHandler([MarshalAs(UnmanagedType.BStr)] string GUID);
}
