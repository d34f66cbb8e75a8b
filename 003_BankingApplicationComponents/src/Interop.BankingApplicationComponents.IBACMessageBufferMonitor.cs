using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace BankingApplicationComponents
{
    /// <summary>
    /// Declares a native IUnknown-only interface, so calls go through the vtable and never through
    /// IDispatch. The runtime binds each member by its position, so the declaration order must
    /// match the native layout exactly.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImport, 
        System.Runtime.InteropServices.Guid("DD00010F-3E33-11D1-A006-0060088FF6B8"), 
        System.Runtime.InteropServices.InterfaceType(ComInterfaceType.InterfaceIsIUnknown), 
        System.Runtime.InteropServices.TypeLibType(TypeLibTypeFlags.FOleAutomation)
    ]
    public interface IBACMessageBuffer
    {
        /// <summary>
        /// InternalCall with no body is normal for ComImport. The runtime wrapper supplies the
        /// implementation and forwards the call to the native slot.
        /// </summary>
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(UnmanagedType.IUnknown)
        ]
        object CreateStream([System.Runtime.InteropServices.In] int lBegin, [System.Runtime.InteropServices.In] int lEnd, [System.Runtime.InteropServices.In] int lAccessMode);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        void CopyToStream([System.Runtime.InteropServices.In] int lBegin, [System.Runtime.InteropServices.In] int lEnd, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.IUnknown)] object piStm);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        int FindSegmentByType([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sSegmentType);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        int FindSegmentByNumber([System.Runtime.InteropServices.In] int lSegmentNumber);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        void EraseSegments([System.Runtime.InteropServices.In] int lBegin, [System.Runtime.InteropServices.In] int lEnd);
        /// <summary>
        /// All three outputs are ref [In, Out], so the caller must pass initialized values. The
        /// current string is marshaled in as a BSTR and replaced by the one returned, while the two
        /// ints are copied in and back out.
        /// </summary>
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        void SegmentInfo([System.Runtime.InteropServices.In] int lIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] ref string psSegmentType, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plSegmentNumber, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plSegmentSize);
        [
            System.Runtime.InteropServices.DispId(0x60010006)
        ]
        int SegmentCount { [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)] get; }
        [
            System.Runtime.InteropServices.DispId(0x60010007)
        ]
        int Length { [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)] get; }
        [
            System.Runtime.InteropServices.DispId(0x60010008)
        ]
        int MaxLength { [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)] [param: System.Runtime.InteropServices.In]
        set; }
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)
        ]
        string Hash();
        /// <summary>
        /// The key goes across as a BSTR. A new BSTR is built from the managed string on each call
        /// and freed afterwards, so no reference to it stays with the native side.
        /// </summary>
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        void Encrypt([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        void Decrypt([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        void DebugSetSegment([System.Runtime.InteropServices.In] int lIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sSegmentData);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)
        ]
        string DebugGetSegment([System.Runtime.InteropServices.In] int lIndex);
    }
    /// <summary>
    /// Extends IBACMessageBuffer, but .NET interop does not lay out inherited COM members in a
    /// derived interface's vtable. Every base member is therefore declared again here with new, in
    /// the base order, before the added members.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImport, 
        System.Runtime.InteropServices.Guid("DD00011B-3E33-11D1-A006-0060088FF6B8"), 
        System.Runtime.InteropServices.InterfaceType(ComInterfaceType.InterfaceIsIUnknown), 
        System.Runtime.InteropServices.TypeLibType(TypeLibTypeFlags.FOleAutomation)
    ]
    public interface IBACMessageBuffer2 : IBACMessageBuffer
    {
        /// <summary>
        /// Redeclared with new only to reserve this vtable slot. The signature and marshaling must
        /// stay identical to the base declaration, or calls through this interface will misread
        /// arguments.
        /// </summary>
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(UnmanagedType.IUnknown)
        ]
        new object CreateStream([System.Runtime.InteropServices.In] int lBegin, [System.Runtime.InteropServices.In] int lEnd, [System.Runtime.InteropServices.In] int lAccessMode);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new void CopyToStream([System.Runtime.InteropServices.In] int lBegin, [System.Runtime.InteropServices.In] int lEnd, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.IUnknown)] object piStm);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new int FindSegmentByType([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sSegmentType);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new int FindSegmentByNumber([System.Runtime.InteropServices.In] int lSegmentNumber);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new void EraseSegments([System.Runtime.InteropServices.In] int lBegin, [System.Runtime.InteropServices.In] int lEnd);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new void SegmentInfo([System.Runtime.InteropServices.In] int lIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] ref string psSegmentType, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plSegmentNumber, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plSegmentSize);
        /// <summary>
        /// The three properties come between SegmentInfo and Hash, and that position is what
        /// assigns their vtable slots. Moving them would shift Hash and every later member onto the
        /// wrong native function.
        /// </summary>
        [
            System.Runtime.InteropServices.DispId(0x60010006)
        ]
        new int SegmentCount { [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)] get; }
        [
            System.Runtime.InteropServices.DispId(0x60010007)
        ]
        new int Length { [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// Read-write property, so it takes two consecutive slots, getter first and then setter.
        /// Both accessors must stay together in this order.
        /// </summary>
        [
            System.Runtime.InteropServices.DispId(0x60010008)
        ]
        new int MaxLength { [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)] [param: System.Runtime.InteropServices.In]
        set; }
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)
        ]
        new string Hash();
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new void Encrypt([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new void Decrypt([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new void DebugSetSegment([System.Runtime.InteropServices.In] int lIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sSegmentData);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)
        ]
        new string DebugGetSegment([System.Runtime.InteropServices.In] int lIndex);
        /// <summary>
        /// This is the only member IBACMessageBuffer2 adds. It sits last, after all redeclared base
        /// slots, matching its position in the native vtable.
        /// </summary>
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        void UpdateHNHBK();
    }
    /// <summary>
    /// This interface does not derive from the earlier buffer interfaces. Without an InterfaceType
    /// attribute the runtime treats it as dual, so its vtable starts after the IDispatch methods
    /// and it can also be called late-bound by DispId.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImport, 
        System.Runtime.InteropServices.Guid("DD000124-3E33-11D1-A006-0060088FF6B8"), 
        System.Runtime.InteropServices.TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual)
    ]
    public interface IBACMessageBuffer3
    {
        /// <summary>
        /// Late-bound callers resolve members by this DispId, not by name. Changing it breaks
        /// IDispatch callers even when vtable calls still work.
        /// </summary>
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x60020000)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(UnmanagedType.IUnknown)
        ]
        object CreateStream([System.Runtime.InteropServices.In] int lBegin, [System.Runtime.InteropServices.In] int lEnd, [System.Runtime.InteropServices.In] int lAccessMode);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x60020001)
        ]
        void CopyToStream([System.Runtime.InteropServices.In] int lBegin, [System.Runtime.InteropServices.In] int lEnd, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.IUnknown)] object piStm);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x60020002)
        ]
        int FindSegmentByType([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sSegmentType);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x60020003)
        ]
        int FindSegmentByNumber([System.Runtime.InteropServices.In] int lSegmentNumber);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x60020004)
        ]
        void EraseSegments([System.Runtime.InteropServices.In] int lBegin, [System.Runtime.InteropServices.In] int lEnd);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x60020005)
        ]
        void SegmentInfo([System.Runtime.InteropServices.In] int lIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] ref string psSegmentType, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plSegmentNumber, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plSegmentSize);
        /// <summary>
        /// The DispId is set on both the property and its accessor. Keeping the two equal makes
        /// property access by DispId reach the same native member.
        /// </summary>
        [
            System.Runtime.InteropServices.DispId(0x60020006)
        ]
        int SegmentCount { [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(0x60020006)] get; }
        [
            System.Runtime.InteropServices.DispId(0x60020007)
        ]
        int Length { [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(0x60020007)] get; }
        [
            System.Runtime.InteropServices.DispId(0x60020008)
        ]
        int MaxLength { [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(0x60020008)] get; [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(0x60020008)] [param: System.Runtime.InteropServices.In]
        set; }
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x6002000a)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)
        ]
        string Hash();
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x6002000b)
        ]
        void Encrypt([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x6002000c)
        ]
        void Decrypt([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x6002000d)
        ]
        void DebugSetSegment([System.Runtime.InteropServices.In] int lIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sSegmentData);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x6002000e)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)
        ]
        string DebugGetSegment([System.Runtime.InteropServices.In] int lIndex);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x6002000f)
        ]
        void UpdateHNHBK();
    }
    /// <summary>
    /// Like IBACMessageBuffer3 this is dual by default. Every inherited member is redeclared with
    /// new in the same order so the runtime reserves its slots before HashByMethod.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImport, 
        System.Runtime.InteropServices.Guid("DD000140-3E33-11D1-A006-0060088FF6B8"), 
        System.Runtime.InteropServices.TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)
    ]
    public interface IBACMessageBuffer4 : IBACMessageBuffer3
    {
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(UnmanagedType.IUnknown)
        ]
        new object CreateStream([System.Runtime.InteropServices.In] int lBegin, [System.Runtime.InteropServices.In] int lEnd, [System.Runtime.InteropServices.In] int lAccessMode);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new void CopyToStream([System.Runtime.InteropServices.In] int lBegin, [System.Runtime.InteropServices.In] int lEnd, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.IUnknown)] object piStm);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new int FindSegmentByType([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sSegmentType);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new int FindSegmentByNumber([System.Runtime.InteropServices.In] int lSegmentNumber);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new void EraseSegments([System.Runtime.InteropServices.In] int lBegin, [System.Runtime.InteropServices.In] int lEnd);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new void SegmentInfo([System.Runtime.InteropServices.In] int lIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] [System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] ref string psSegmentType, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plSegmentNumber, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plSegmentSize);
        /// <summary>
        /// These repeat the DispIds of the base properties. Late-bound access through either
        /// interface then reaches the same member.
        /// </summary>
        [
            System.Runtime.InteropServices.DispId(0x60020006)
        ]
        new int SegmentCount { [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)] get; }
        [
            System.Runtime.InteropServices.DispId(0x60020007)
        ]
        new int Length { [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)] get; }
        [
            System.Runtime.InteropServices.DispId(0x60020008)
        ]
        new int MaxLength { [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)] [param: System.Runtime.InteropServices.In]
        set; }
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)
        ]
        new string Hash();
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new void Encrypt([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new void Decrypt([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new void DebugSetSegment([System.Runtime.InteropServices.In] int lIndex, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sSegmentData);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)
        ]
        new string DebugGetSegment([System.Runtime.InteropServices.In] int lIndex);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        new void UpdateHNHBK();
        /// <summary>
        /// This is the only member added over IBACMessageBuffer3. It must stay last, after all
        /// redeclared slots, so that it maps to the final native vtable entry.
        /// </summary>
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        [
            return: System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)
        ]
        string HashByMethod([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string bsMethod, [System.Runtime.InteropServices.In] int nSignature);
    }
    /// <summary>
    /// This interface is vtable-only like IBACMessageBuffer, so it cannot be reached through
    /// IDispatch. Member order is the binding contract.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImport, 
        System.Runtime.InteropServices.Guid("DD000109-3E33-11D1-A006-0060088FF6B8"), 
        System.Runtime.InteropServices.InterfaceType(ComInterfaceType.InterfaceIsIUnknown), 
        System.Runtime.InteropServices.TypeLibType(TypeLibTypeFlags.FOleAutomation)
    ]
    public interface IBACMonitor
    {
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        void Trace([System.Runtime.InteropServices.In] int lSeverity, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sText);
        /// <summary>
        /// The parameter is typed as the BACMessageBuffer class but marshaled as an interface. The
        /// runtime passes that type's default interface pointer to native code rather than a
        /// managed object.
        /// </summary>
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        void TraceMessage([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.Interface)] BankingApplicationComponents.BACMessageBuffer piMsgBuf);
        /// <summary>
        /// The four int arguments are passed by value in this order. Swapping any of them silently
        /// changes which value the native side records for each position.
        /// </summary>
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)
        ]
        void TracePerformance([System.Runtime.InteropServices.In] int lEntry, [System.Runtime.InteropServices.In] int lBeforeSend, [System.Runtime.InteropServices.In] int lAfterReceive, [System.Runtime.InteropServices.In] int lExit);
    }
    /// <summary>
    /// Redeclares the IBACMonitor members with new, in base order, so the added MessageBufferHook
    /// lands in the slot after them.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImport, 
        System.Runtime.InteropServices.Guid("DD00011A-3E33-11D1-A006-0060088FF6B8"), 
        System.Runtime.InteropServices.InterfaceType(ComInterfaceType.InterfaceIsIUnknown), 
        System.Runtime.InteropServices.TypeLibType(TypeLibTypeFlags.FOleAutomation)
    ]
    public interface IBACMonitor2 : IBACMonitor
    {
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)]
        new void Trace([System.Runtime.InteropServices.In] int lSeverity, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sText);
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)]
        new void TraceMessage([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.Interface)] BankingApplicationComponents.BACMessageBuffer piMsgBuf);
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)]
        new void TracePerformance([System.Runtime.InteropServices.In] int lEntry, [System.Runtime.InteropServices.In] int lBeforeSend, [System.Runtime.InteropServices.In] int lAfterReceive, [System.Runtime.InteropServices.In] int lExit);
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall)]
        void MessageBufferHook([System.Runtime.InteropServices.In] int lWhen, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.Interface)] BankingApplicationComponents.BACMessageBuffer piMsgBuf);
    }
    /// <summary>
    /// This is a standalone dual monitor interface rather than a derivation of IBACMonitor2. It
    /// repeats all four members with its own DispIds starting at 0x60020000.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImport, 
        System.Runtime.InteropServices.TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual), 
        System.Runtime.InteropServices.Guid("DD000123-3E33-11D1-A006-0060088FF6B8")
    ]
    public interface IBACMonitor3
    {
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x60020000)
        ]
        void Trace([System.Runtime.InteropServices.In] int lSeverity, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sText);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x60020001)
        ]
        void TraceMessage([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.Interface)] BankingApplicationComponents.BACMessageBuffer piMsgBuf);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x60020002)
        ]
        void TracePerformance([System.Runtime.InteropServices.In] int lEntry, [System.Runtime.InteropServices.In] int lBeforeSend, [System.Runtime.InteropServices.In] int lAfterReceive, [System.Runtime.InteropServices.In] int lExit);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x60020003)
        ]
        void MessageBufferHook([System.Runtime.InteropServices.In] int lWhen, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.Interface)] BankingApplicationComponents.BACMessageBuffer piMsgBuf);
    }
    /// <summary>
    /// Dual interface for objects backed by files. Load and the save members take the file name as
    /// a BSTR built from the managed string for each call.
    /// </summary>
    [
        System.Runtime.InteropServices.ComImport, 
        System.Runtime.InteropServices.TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual), 
        System.Runtime.InteropServices.Guid("DD00010B-3E33-11D1-A006-0060088FF6B8")
    ]
    public interface IBACPersistentObject
    {
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x60020000)
        ]
        void Load([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sFilename);
        /// <summary>
        /// Save takes no name, so it works on whatever target the object already holds. The shown
        /// code does not say what it does when no file has been loaded yet.
        /// </summary>
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x60020001)
        ]
        void Save();
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x60020002)
        ]
        void SaveAs([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sFilename);
        [
            System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.InternalCall), 
            System.Runtime.InteropServices.DispId(0x60020003)
        ]
        void SaveCopyAs([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(UnmanagedType.BStr)] string sFilename);
    }
}
