/*
 * Declares a read-only dual COM interface over one user input result. It exposes a Count and the
 * CharacterID, then a primary Name with its Confidence and Voice, followed by two alternate
 * entries that repeat the same three fields.
 */
namespace AgentObjects
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("C4ABF875-8100-11D0-AC63-00C04FD97575")]
    public interface IAgentCtlUserInput
    {
        /// <summary>
        /// IDispatch calls are routed by these numbers, so each DispId must match the one the COM
        /// object assigns. Renumbering or swapping any member breaks late-bound access to it.
        /// </summary>
        [DispId(0x60010000)]
        short Count { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60010000)] get; }
        [DispId(0x60010001)]
        string Name { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60010001)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x60010002)]
        string CharacterID { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60010002)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// Confidence is a plain 32-bit integer, and no range is checked or enforced on this side.
        /// </summary>
        [DispId(0x60010003)]
        int Confidence { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60010003)] get; }
        [DispId(0x60010004)]
        string Voice { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60010004)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// The Alt1 and Alt2 groups repeat the Name, Confidence and Voice triple for the next two
        /// alternatives, in the same order as the primary entry.
        /// </summary>
        [DispId(0x60010005)]
        string Alt1Name { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60010005)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x60010006)]
        int Alt1Confidence { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60010006)] get; }
        [DispId(0x60010007)]
        string Alt1Voice { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60010007)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x60010008)]
        string Alt2Name { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60010008)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x60010009)]
        int Alt2Confidence { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60010009)] get; }
        [DispId(0x6001000a)]
        string Alt2Voice { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6001000a)] [return: MarshalAs(UnmanagedType.BStr)] get; }
    }
}
