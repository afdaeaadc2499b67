/*
 * Declares the dispatch-only event interface through which the COM object reports activity. The
 * events cover input activation, mouse clicks and drags, show and hide, request start and
 * completion, idle, move, size, balloon, help, listening, default character and client changes.
 * Each _AgentEvents_...EventHandler delegate declared alongside has the same parameter list as the
 * event method it is named after.
 */
namespace AgentObjects
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// With InterfaceIsIDispatch, every call arrives through IDispatch and is matched by DispId
    /// alone. This is why declaration order can differ from DispId order, as with DeactivateInput
    /// (3) placed before Click (2).
    /// </summary>
    [ComImport, Guid("F5BE8BD4-7DE6-11D0-91FE-00C04FD701A5"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _AgentEvents
    {
        /// <summary>
        /// PreserveSig keeps each method's signature exactly as declared rather than having the
        /// runtime rewrite it around an HRESULT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void ActivateInput([MarshalAs(UnmanagedType.BStr)] string CharacterID);
        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DeactivateInput([MarshalAs(UnmanagedType.BStr)] string CharacterID);
        /// <summary>
        /// Click, DblClick, DragStart and DragComplete share one parameter list: the character ID,
        /// Button, Shift, and an x, y point. All values except the ID are 16-bit shorts, so they
        /// range from -32768 to 32767.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        void Click([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In] short Button, [In] short Shift, [In] short x, [In] short y);
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DblClick([MarshalAs(UnmanagedType.BStr), In] string CharacterID, [In] short Button, [In] short Shift, [In] short x, [In] short y);
        [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DragStart([MarshalAs(UnmanagedType.BStr), In] string CharacterID, [In] short Button, [In] short Shift, [In] short x, [In] short y);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(6)]
        void DragComplete([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In] short Button, [In] short Shift, [In] short x, [In] short y);
        /// <summary>
        /// Show and Hide add a short Cause after the character ID, and it reaches handlers
        /// unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(15)]
        void Show([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In] short Cause);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(7)]
        void Hide([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In] short Cause);
        /// <summary>
        /// The request arrives as an IDispatch-marshaled object. Handlers must reach its members
        /// late-bound or by casting to an interface the object implements.
        /// </summary>
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RequestStart([In, MarshalAs(UnmanagedType.IDispatch)] object Request);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(11)]
        void RequestComplete([In, MarshalAs(UnmanagedType.IDispatch)] object Request);
        /// <summary>
        /// Restart, Shutdown and AgentPropertyChange take no arguments, so their handlers are not
        /// told which character is involved.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x15)]
        void Restart();
        [DispId(12), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Shutdown();
        /// <summary>
        /// Bookmark identifies its event only by a 32-bit BookmarkID, with no character ID.
        /// </summary>
        [DispId(0x10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Bookmark([In] int BookmarkID);
        /// <summary>
        /// Command receives the user input as an IDispatch-marshaled object, in the same way
        /// RequestStart receives its request.
        /// </summary>
        [DispId(0x11), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Command([In, MarshalAs(UnmanagedType.IDispatch)] object UserInput);
        [DispId(0x13), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void IdleStart([In, MarshalAs(UnmanagedType.BStr)] string CharacterID);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(20)]
        void IdleComplete([In, MarshalAs(UnmanagedType.BStr)] string CharacterID);
        /// <summary>
        /// Move packs the position and a Cause into shorts. Size passes Width and Height as shorts
        /// too, so neither can exceed 32767.
        /// </summary>
        [DispId(0x16), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Move([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In] short x, [In] short y, [In] short Cause);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x17)]
        void Size([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In] short Width, [In] short Height);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x18)]
        void BalloonShow([In, MarshalAs(UnmanagedType.BStr)] string CharacterID);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x19)]
        void BalloonHide([In, MarshalAs(UnmanagedType.BStr)] string CharacterID);
        [DispId(0x1a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void HelpComplete([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In, MarshalAs(UnmanagedType.BStr)] string Name, [In] short Cause);
        [DispId(0x1b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ListenStart([In, MarshalAs(UnmanagedType.BStr)] string CharacterID);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1c)]
        void ListenComplete([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In] short Cause);
        /// <summary>
        /// DefaultCharacterChange is the only event here that passes a GUID string instead of a
        /// character ID.
        /// </summary>
        [DispId(30), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DefaultCharacterChange([MarshalAs(UnmanagedType.BStr)] string GUID);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1f)]
        void AgentPropertyChange();
        /// <summary>
        /// ActiveClientChange is the only event with a bool argument, which is paired with the
        /// character ID it applies to.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x20)]
        void ActiveClientChange([In, MarshalAs(UnmanagedType.BStr)] string CharacterID, [In] bool Active);
    }
}
