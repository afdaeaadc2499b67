/*
 * Declares a dual COM interface for reading a property sheet's position and size and for reading
 * or setting its visibility and current page. Each accessor is carried out by the COM object
 * through the runtime, not by managed code.
 */
namespace AgentObjects
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("F5BE8BDF-7DE6-11D0-91FE-00C04FD701A5")]
    [ComImport]
    public interface IAgentCtlPropertySheet
    {
        [DispId(1)]
        short Left { [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] get; }
        [DispId(2)]
        short Top { [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] get; }
        [DispId(3)]
        short Height { [MethodImpl(MethodImplOptions.InternalCall), DispId(3)] get; }
        [DispId(4)]
        short Width { [MethodImpl(MethodImplOptions.InternalCall), DispId(4)] get; }
        [DispId(6)]
        bool Visible { [MethodImpl(MethodImplOptions.InternalCall), DispId(6)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(6)] [param: In] set; }
        /// <summary>
        /// Page crosses the boundary as a BSTR both ways, and the setter's In attribute marks the
        /// value as passed only into the object.
        /// </summary>
        [DispId(5)]
        string Page { [MethodImpl(MethodImplOptions.InternalCall), DispId(5)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(5)] [param: MarshalAs(UnmanagedType.BStr), In] set; }
    }
}
