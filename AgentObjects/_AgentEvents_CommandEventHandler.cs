/*
 * Handler signature for Command, where UserInput arrives as an IDispatch-marshaled object.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_CommandEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object UserInput);
}
