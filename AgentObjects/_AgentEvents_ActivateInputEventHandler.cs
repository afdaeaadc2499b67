/*
 * Handler signature matching _AgentEvents.ActivateInput, taking the character's ID string.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_ActivateInputEventHandler([MarshalAs(UnmanagedType.BStr)] string CharacterID);
}
