using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Security;

namespace BankingApplicationComponents
{
    #pragma warning disable 1591

    #region BankingApplicationComponents

    #region CoClasses

    // Summary:
    //     The class IBACMessageBuffer defines an interface used to create, access and
    //     manage the HBCI message buffer.The HBCI message is organised into a sequence
    //     of segments. Each segment has a type, a segment number (position within the
    //     message) and may contain subsegments.
    //     The following message buffer services are supported:
    //     One is able to append new or delete existing messages segments.It is possible to
    //     access a specified segment's type, the segment number (which defines its position
    //     within the hbci message and) and the total segment size in bytes. Furthermore,
    //     it is possible to retrieve the underlying xml data stream corresponding to the
    //     message segment, subsegment, element, group or enum type.The message buffer provides
    //     an "input stream" which is read only. This enables all message fields to be further
    //     parsed e.g. by xml.This is used in the dll for security features like hashing
    //     and encryption and there is no need for an application to look at it, but...
    //     HashByMethod performs flexible hashing over the data in the buffer The method
    //     and signature type are completely decoupled and flexible.
    //     Encrypt and Decrypt perform encryption over the data stored in the message buffer.Segmentation
    //     fault element can be detected through negative return codes.
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("DD00000F-3E33-11D1-A006-0060088FF6B8")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class BACMessageBufferClass : BACMessageBuffer, IBACMessageBuffer, IBACMessageBuffer2, IBACMessageBuffer3, IBACMessageBuffer4
    {
        /// <summary>
        /// The returned object is marshaled as a bare IUnknown, so the caller has to cast it to the
        /// stream interface it expects. The range is given by lBegin and lEnd, and lAccessMode is
        /// forwarded to the component unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        extern public virtual object CreateStream([In] int lBegin, [In] int lEnd, [In] int lAccessMode);
        /// <summary>
        /// piStm is passed as IUnknown and is only read by this wrapper, so the caller keeps
        /// ownership of the stream and must keep it alive until the call returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern public virtual void CopyToStream([In] int lBegin, [In] int lEnd, [In][MarshalAs(UnmanagedType.IUnknown)] object piStm);
        /// <summary>
        /// The type name is marshaled as a BStr and compared on the native side. The return value
        /// is a zero-based segment position, matching the indices used by SegmentInfo and
        /// EraseSegments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern public virtual int FindSegmentByType([In][MarshalAs(UnmanagedType.BStr)] string sSegmentType);
        /// <summary>
        /// This matches the segment number, not the position. With gaps in numbering, a number of 5
        /// can sit at position 3, so do not use the number as an index.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern public virtual int FindSegmentByNumber([In] int lSegmentNumber);
        /// <summary>
        /// Indices are positions, not segment numbers. Positions of segments after the erased range
        /// shift down, so any stored index past lBegin is stale after this call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern public virtual void EraseSegments([In] int lBegin, [In] int lEnd);
        /// <summary>
        /// All three outputs are [In][Out] ref, so the values a caller passes in are marshaled to
        /// the native side as well. The BStr for psSegmentType may be replaced by a new string on
        /// return, so pass a variable rather than a shared value you need unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern public virtual void SegmentInfo([In] int lIndex, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string psSegmentType, [In][Out] ref int plSegmentNumber, [In][Out] ref int plSegmentSize);
        extern int IBACMessageBuffer.SegmentCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern int IBACMessageBuffer.Length { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern int IBACMessageBuffer.MaxLength { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        /// <summary>
        /// The hash comes back as a BStr produced entirely by the component. For a choice of method
        /// and signature type, use HashByMethod through IBACMessageBuffer4.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern public virtual string Hash();
        //
        // Summary:
        //     Encrypt the message buffer using the session key.
        //
        // Parameters:
        //   sHexSessionKey:
        //     session key.
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern public virtual void Encrypt([In][MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        //
        // Summary:
        //     Decrypt the message buffer using the session key.
        //
        // Parameters:
        //   sHexSessionKey:
        //     session key
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern public virtual void Decrypt([In][MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        //
        // Summary:
        //     Debug function only!Set markup language within a specified segment. Overwriting
        //     existing segments is only possible when the segment size is of the same length.
        //     Deleted segment information won't be refreshed automatically and  GetSegmentCount()
        //     must be called afterwards in order to get the current status.
        //     This function is for DEBUGGING and TESTING purposes only!
        //
        // Parameters:
        //   sSegmentData:
        //     the segment content in terms of markup language.
        //
        //   lIndex:
        //     zero based position indicating where to insert the segment within the buffer
        //     or -1 for append the segment to the end of the buffer.
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern public virtual void DebugSetSegment([In] int lIndex, [In][MarshalAs(UnmanagedType.BStr)] string sSegmentData);
        //
        // Summary:
        //     Debug function only! Convert a specific segment into UTF 8 xml format.
        //     This function is for DEBUGGING purposes only!
        //
        // Parameters:
        //   lIndex:
        //     zero based segment position.
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern public virtual string DebugGetSegment([In] int lIndex);
        /// <summary>
        /// Explicit implementations are reached only through a reference typed as
        /// IBACMessageBuffer2. Each call goes through that interface's own vtable slot, so the
        /// order and signatures of these declarations must match the interface exactly or the wrong
        /// native method is invoked.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        extern object IBACMessageBuffer2.CreateStream([In] int lBegin, [In] int lEnd, [In] int lAccessMode);
        /// <summary>
        /// The stream is passed in as IUnknown and stays owned by the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer2.CopyToStream([In] int lBegin, [In] int lEnd, [In][MarshalAs(UnmanagedType.IUnknown)] object piStm);
        /// <summary>
        /// Returns a zero-based position, as in the public overload.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IBACMessageBuffer2.FindSegmentByType([In][MarshalAs(UnmanagedType.BStr)] string sSegmentType);
        //
        // Summary:
        //     Returns the segment position where the segment whose segment number matches
        //     specified number was found, -1 otherwise. Note that the segment numbers are
        //     ordered ascending, but may contain gaps in between due to optional segments
        //     not supported by the particular institute.
        //
        // Parameters:
        //   lSegmentNumber:
        //     the segment number.
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IBACMessageBuffer2.FindSegmentByNumber([In] int lSegmentNumber);
        //
        // Summary:
        //     Erase specific segments from message buffer. Removes the range of segments
        //     formed by lBegin and lEnd indices from buffer. Note that after deletion of segments
        //     the size of the resulting buffer will have shrinked for the size of the deleted
        //     segments. This is important in debugging by dumping the buffer contents.
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer2.EraseSegments([In] int lBegin, [In] int lEnd);
        /// <summary>
        /// The [In][Out] ref parameters behave as in the public SegmentInfo: input values are sent
        /// to the native side and may be overwritten on return.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer2.SegmentInfo([In] int lIndex, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string psSegmentType, [In][Out] ref int plSegmentNumber, [In][Out] ref int plSegmentSize);
        /// <summary>
        /// The segment count is read from the native buffer on each access rather than cached here,
        /// so after EraseSegments or DebugSetSegment a fresh read reflects the change, subject to
        /// the refresh note on DebugSetSegment.
        /// </summary>
        extern int IBACMessageBuffer2.SegmentCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// Length is read-only here. After EraseSegments it shrinks by the erased segments' sizes.
        /// HNHBK's stored length is not updated until UpdateHNHBK is called.
        /// </summary>
        extern int IBACMessageBuffer2.Length { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// MaxLength is the only writable property on these interfaces. The setter's [In] marks the
        /// value as passed to the native side only, so any clamping the component applies is seen
        /// only by reading the getter back.
        /// </summary>
        extern int IBACMessageBuffer2.MaxLength { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        /// <summary>
        /// Takes no parameters, so it works over whatever the buffer holds at the time of the call.
        /// Encrypting or erasing segments first changes the result.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string IBACMessageBuffer2.Hash();
        //
        // Summary:
        //     Encrypt the message buffer using the session key.
        //
        // Parameters:
        //   sHexSessionKey:
        //     session key.
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer2.Encrypt([In][MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        //
        // Summary:
        //     Decrypt the message buffer using the session key.
        //
        // Parameters:
        //   sHexSessionKey:
        //     session key
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer2.Decrypt([In][MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        //
        // Summary:
        //     Debug function only!Set markup language within a specified segment. Overwriting
        //     existing segments is only possible when the segment size is of the same length.
        //     Deleted segment information won't be refreshed automatically and  GetSegmentCount()
        //     must be called afterwards in order to get the current status.
        //     This function is for DEBUGGING and TESTING purposes only!
        //
        // Parameters:
        //   sSegmentData:
        //     the segment content in terms of markup language.
        //
        //   lIndex:
        //     zero based position indicating where to insert the segment within the buffer
        //     or -1 for append the segment to the end of the buffer.
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer2.DebugSetSegment([In] int lIndex, [In][MarshalAs(UnmanagedType.BStr)] string sSegmentData);
        //
        // Summary:
        //     Debug function only! Convert a specific segment into UTF 8 xml format.
        //     This function is for DEBUGGING purposes only!
        //
        // Parameters:
        //   lIndex:
        //     zero based segment position.
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string IBACMessageBuffer2.DebugGetSegment([In] int lIndex);
        //
        // Summary:
        //     Update HNHBK segment with the actual message length and message id When modifying
        //     a message buffer, the message length and message id information is not updated
        //     automatically. Therefore, this method allows to update the HNHBK segment with
        //     the correct information about the message length and message id
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern public virtual void UpdateHNHBK();
        /// <summary>
        /// Same rule as the IBACMessageBuffer2 block: calls arrive only through an
        /// IBACMessageBuffer3 reference and bind by vtable position, so declarations stay in
        /// interface order with identical marshaling.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        extern object IBACMessageBuffer3.CreateStream([In] int lBegin, [In] int lEnd, [In] int lAccessMode);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer3.CopyToStream([In] int lBegin, [In] int lEnd, [In][MarshalAs(UnmanagedType.IUnknown)] object piStm);
        /// <summary>
        /// Returns a zero-based position, as in the public overload.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IBACMessageBuffer3.FindSegmentByType([In][MarshalAs(UnmanagedType.BStr)] string sSegmentType);
        /// <summary>
        /// This matches a segment number, which can have gaps, not a position.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IBACMessageBuffer3.FindSegmentByNumber([In] int lSegmentNumber);
        /// <summary>
        /// Later positions shift down after the erase, so recompute any stored indices.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer3.EraseSegments([In] int lBegin, [In] int lEnd);
        /// <summary>
        /// The ref parameters are in/out and may be overwritten on return.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer3.SegmentInfo([In] int lIndex, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string psSegmentType, [In][Out] ref int plSegmentNumber, [In][Out] ref int plSegmentSize);
        /// <summary>
        /// Like the IBACMessageBuffer2 count, this is read live from the component on every access.
        /// </summary>
        extern int IBACMessageBuffer3.SegmentCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern int IBACMessageBuffer3.Length { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// The setter behaves as in IBACMessageBuffer2: the value only goes in, and the getter
        /// gives the effective limit.
        /// </summary>
        extern int IBACMessageBuffer3.MaxLength { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        /// <summary>
        /// Hashes the current buffer contents, so any change to them changes the result.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string IBACMessageBuffer3.Hash();
        /// <summary>
        /// The key is passed as a BStr string and used by the component as given.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer3.Encrypt([In][MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        /// <summary>
        /// This must use the same session key string that was used for encryption.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer3.Decrypt([In][MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        /// <summary>
        /// The same debug-only rules as the IBACMessageBuffer2 version apply, including the need to
        /// re-read the segment count afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer3.DebugSetSegment([In] int lIndex, [In][MarshalAs(UnmanagedType.BStr)] string sSegmentData);
        /// <summary>
        /// The segment comes back as a new BStr for debugging only.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string IBACMessageBuffer3.DebugGetSegment([In] int lIndex);
        //
        // Summary:
        //     Update HNHBK segment with the actual message length and message id When modifying
        //     a message buffer, the message length and message id information is not updated
        //     automatically. Therefore, this method allows to update the HNHBK segment with
        //     the correct information about the message length and message id
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer3.UpdateHNHBK();
        /// <summary>
        /// Same rule for IBACMessageBuffer4. HashByMethod is the one member here that no earlier
        /// interface in this class declares.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        extern object IBACMessageBuffer4.CreateStream([In] int lBegin, [In] int lEnd, [In] int lAccessMode);
        /// <summary>
        /// The caller keeps ownership of piStm.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer4.CopyToStream([In] int lBegin, [In] int lEnd, [In][MarshalAs(UnmanagedType.IUnknown)] object piStm);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IBACMessageBuffer4.FindSegmentByType([In][MarshalAs(UnmanagedType.BStr)] string sSegmentType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IBACMessageBuffer4.FindSegmentByNumber([In] int lSegmentNumber);
        /// <summary>
        /// Positions after the erased range shift down.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer4.EraseSegments([In] int lBegin, [In] int lEnd);
        /// <summary>
        /// The ref parameters are in/out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer4.SegmentInfo([In] int lIndex, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string psSegmentType, [In][Out] ref int plSegmentNumber, [In][Out] ref int plSegmentSize);
        /// <summary>
        /// The count is read live. Only the interface reference used differs from the earlier
        /// blocks.
        /// </summary>
        extern int IBACMessageBuffer4.SegmentCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern int IBACMessageBuffer4.Length { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// As before, the value set is only sent to the component, so read it back to see the limit
        /// that applies.
        /// </summary>
        extern int IBACMessageBuffer4.MaxLength { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        /// <summary>
        /// This hash has a fixed method. HashByMethod takes the method and signature type as
        /// arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string IBACMessageBuffer4.Hash();
        /// <summary>
        /// The session key goes in as a BStr.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer4.Encrypt([In][MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        /// <summary>
        /// The key must match the one that was used to encrypt the buffer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer4.Decrypt([In][MarshalAs(UnmanagedType.BStr)] string sHexSessionKey);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer4.DebugSetSegment([In] int lIndex, [In][MarshalAs(UnmanagedType.BStr)] string sSegmentData);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string IBACMessageBuffer4.DebugGetSegment([In] int lIndex);
        //
        // Summary:
        //     Update HNHBK segment with the actual message length and message id When modifying
        //     a message buffer, the message length and message id information is not updated
        //     automatically. Therefore, this method allows to update the HNHBK segment with
        //     the correct information about the message length and message id
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACMessageBuffer4.UpdateHNHBK();
        //
        // Summary:
        //     Returns the hash value of the buffer.
        //
        // Parameters:
        //   nSignature:
        //     signature (security algorithms)
        //
        //   bsMethod:
        //     property (security method)
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern public virtual string HashByMethod([In][MarshalAs(UnmanagedType.BStr)] string bsMethod, [In] int nSignature);
    }
    #endregion

    #endregion

    #pragma warning restore 1591
}
