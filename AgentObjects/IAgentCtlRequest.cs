/*
 * Declares a read-only dual COM interface for a request object, exposing its ID, Status,
 * Description and Number.
 */
namespace AgentObjects
{
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// DefaultMember("ID") together with DispId 0 and FUiDefault makes ID the default member, so a
    /// late-bound caller that reads the object's value gets its ID.
    /// </summary>
    [ComImport, DefaultMember("ID"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("1DAB85C3-803A-11D0-AC63-00C04FD97575")]
    public interface IAgentCtlRequest
    {
        [DispId(0)]
        int ID { [MethodImpl(MethodImplOptions.InternalCall), DispId(0), TypeLibFunc(TypeLibFuncFlags.FUiDefault)] get; }
        [DispId(1)]
        int Status { [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] get; }
        [DispId(2)]
        string Description { [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(3)]
        int Number { [MethodImpl(MethodImplOptions.InternalCall), DispId(3)] get; }
    }
}
