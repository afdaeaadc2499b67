/*
 * Handler signature for AgentPropertyChange, which passes no arguments to its handler.
 */
namespace AgentObjects
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _AgentEvents_AgentPropertyChangeEventHandler();
}
