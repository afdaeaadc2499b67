/*
 * Declares a dual COM interface that reports speech input settings. Every member is read-only
 * except Engine, which can also be assigned.
 */
namespace AgentObjects
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("F5BE8BDD-7DE6-11D0-91FE-00C04FD701A5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IAgentCtlSpeechInput
    {
        /// <summary>
        /// Enabled, Installed and ListeningTip are plain flags, while Language and HotKey come back
        /// as BSTR strings.
        /// </summary>
        [DispId(1)]
        bool Enabled { [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] get; }
        [DispId(2)]
        string Language { [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(3)]
        string HotKey { [MethodImpl(MethodImplOptions.InternalCall), DispId(3)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(4)]
        bool Installed { [MethodImpl(MethodImplOptions.InternalCall), DispId(4)] get; }
        /// <summary>
        /// Engine is marshaled as a BSTR in both directions. The setter's In attribute means the
        /// new value only flows into the COM object.
        /// </summary>
        [DispId(5)]
        string Engine { [MethodImpl(MethodImplOptions.InternalCall), DispId(5)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(5)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(6)]
        bool ListeningTip { [MethodImpl(MethodImplOptions.InternalCall), DispId(6)] get; }
    }
}
