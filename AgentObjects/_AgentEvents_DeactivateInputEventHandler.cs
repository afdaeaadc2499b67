/*
 * Handler signature matching DeactivateInput, receiving the character ID string.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_DeactivateInputEventHandler([MarshalAs(UnmanagedType.BStr)] string CharacterID);
}
