using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Collections;
namespace BankingApplicationComponents
{
	[ComImport, Guid("DD00011C-3E33-11D1-A006-0060088FF6B8"), TypeLibType((System.Int16)(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible))]
	public interface IBACSyntax
	{
		[DispId(1610743808)]
		[return: MarshalAs(UnmanagedType.Interface)]
		BACSyntaxSegment FindSegment([In, MarshalAs(UnmanagedType.BStr)] string sName, [In] int lVersion);
		[DispId(1610743809)]
		int FindSegmentVersion([In, MarshalAs(UnmanagedType.BStr)] string sName, [In] int lHBCIVersion);
		[DispId(1610743810)]
		void Add([In, MarshalAs(UnmanagedType.Interface)] BACSyntaxSegment piSyntaxSegment);
		[DispId(1610743811)]
		void Remove([In, MarshalAs(UnmanagedType.BStr)] string strName, [In] int lVersion);
		[DispId(1610743812)]
		void Clear();
		[DispId(1610743817)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string ConvertFormat([In] BACFormatType nFormatType);
	}

	/// <summary>
	/// Members repeated with new keep the base DispIds and vtable slots, so the derived interface's
	/// layout begins with the inherited methods before AddSchema.
	/// </summary>
	[ComImport, Guid("DD00012D-3E33-11D1-A006-0060088FF6B8"), TypeLibType((System.Int16)(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible))]
	public interface IBACSyntax2 : IBACSyntax
	{
		[DispId(1610743808)]
		[return: MarshalAs(UnmanagedType.Interface)]
		new BACSyntaxSegment FindSegment([In, MarshalAs(UnmanagedType.BStr)] string sName, [In] int lVersion);
		[DispId(1610743809)]
		new int FindSegmentVersion([In, MarshalAs(UnmanagedType.BStr)] string sName, [In] int lHBCIVersion);
		[DispId(1610743810)]
		new void Add([In, MarshalAs(UnmanagedType.Interface)] BACSyntaxSegment piSyntaxSegment);
		[DispId(1610743811)]
		new void Remove([In, MarshalAs(UnmanagedType.BStr)] string strName, [In] int lVersion);
		[DispId(1610743812)]
		new void Clear();
		[DispId(1610743817)]
		[return: MarshalAs(UnmanagedType.BStr)]
		new string ConvertFormat([In] BACFormatType nFormatType);
		/// <summary>
		/// The default empty description is applied by the C# compiler at the call site, not by the
		/// component.
		/// </summary>
		[DispId(1610809344)]
		void AddSchema([In, MarshalAs(UnmanagedType.BStr)] string sName, [In] int lVersion, [In, MarshalAs(UnmanagedType.BStr)] string sSchema, [In, MarshalAs(UnmanagedType.BStr)] string sSegmentDescription = "");
	}

	[ComImport, Guid("DD00011F-3E33-11D1-A006-0060088FF6B8"), TypeLibType((System.Int16)(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible))]
	public interface IBACSyntaxElements : IEnumerable
	{
		/// <summary>
		/// DispId -4 is the standard new-enum member; the custom marshaler wraps the returned
		/// IEnumVARIANT so foreach works on the collection.
		/// </summary>
		[DispId(-4), TypeLibFunc((System.Int16)(TypeLibFuncFlags.FRestricted))]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new IEnumerator GetEnumerator();
		[DispId(1610743811)]
		void Clear();
		[DispId(1610743812)]
		[return: MarshalAs(UnmanagedType.Interface)]
		BACSyntaxElement AddNew();
		[DispId(1610743813)]
		[return: MarshalAs(UnmanagedType.Interface)]
		BACSyntaxElement Add([In, MarshalAs(UnmanagedType.BStr)] string sName, [In] BACFormatType nFormatType, [In] int lMinLength, [In] int lMaxLength, [In] int lMinCount, [In] int lMaxCount, [In, MarshalAs(UnmanagedType.BStr)] string sDelimiter, [In, MarshalAs(UnmanagedType.BStr)] string sObjectClass);
		[DispId(1610743814)]
		[return: MarshalAs(UnmanagedType.Interface)]
		BACSyntaxElement FindElementByPos([In] int lGroup, [In] int lElement = 0);
		[DispId(1610743815)]
		[return: MarshalAs(UnmanagedType.Interface)]
		BACSyntaxElement FindElementByName([In, MarshalAs(UnmanagedType.BStr)] string sName);
	}

	[ComImport, Guid("DD000115-3E33-11D1-A006-0060088FF6B8"), TypeLibType((System.Int16)(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible))]
	public interface IBACTransactions : IEnumerable
	{
		[DispId(-4), TypeLibFunc((System.Int16)(TypeLibFuncFlags.FRestricted))]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new IEnumerator GetEnumerator();
		[DispId(1610743811)]
		int FindTransaction([In, MarshalAs(UnmanagedType.Interface)] BACTransaction piTransaction);
		/// <summary>
		/// lVersion defaults to 0 when the caller passes none.
		/// </summary>
		[DispId(1610743812)]
		int FindTransactionType([In, MarshalAs(UnmanagedType.BStr)] string sType, [In] int lVersion = 0);
		[DispId(1610743813)]
		int FindTransactionSeqNo([In] int lSeqNo);
		BACTransaction this[[In] int lIndex] { [return: MarshalAs(UnmanagedType.Interface)] get; }
	}

	[ComImport, Guid("DD000128-3E33-11D1-A006-0060088FF6B8"), TypeLibType((System.Int16)(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible))]
	public interface IBACTransmogrify
	{
		[DispId(1610743808)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetXML();
		[DispId(1610743809)]
		void PutXML([In, MarshalAs(UnmanagedType.BStr)] string sXML);
	}

	/// <summary>
	/// Declared IUnknown-only, so calls bind through the vtable in declaration order; the DispIds
	/// here go unused, and reordering or inserting members breaks every call after the change.
	/// </summary>
	[ComImport, Guid("DD000110-3E33-11D1-A006-0060088FF6B8"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), TypeLibType((System.Int16)(TypeLibTypeFlags.FOleAutomation))]
	public interface IBACTransport
	{
		[DispId(1610678272)]
		string CommunicationsAddress
		{
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[param: In, MarshalAs(UnmanagedType.BStr)]
			set;
		}
		[DispId(1610678274)]
		string CommunicationsAddressSuffix
		{
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[param: In, MarshalAs(UnmanagedType.BStr)]
			set;
		}
		void Connect();
		void Disconnect();
		void SendReceive([In, MarshalAs(UnmanagedType.Interface)] BACMessageBuffer piOutgoingMessageBuffer, [In, MarshalAs(UnmanagedType.Interface)] BACMessageBuffer piIncomingMessageBuffer);
		void Cancel();
		/// <summary>
		/// The returned cookie must be passed to Unadvise, or the component keeps its reference to
		/// the callback and keeps raising events on it.
		/// </summary>
		int Advise([In, MarshalAs(UnmanagedType.Interface)] IBACTransportCallback piCallback);
		void Unadvise([In] int lCookie);
		/// <summary>
		/// InternalCall on a getter of a ComImport interface is routed by the runtime through COM;
		/// the attribute does not turn it into a managed call.
		/// </summary>
		[DispId(1610678282)]
		BACTransportStates State { [MethodImpl(MethodImplOptions.InternalCall)] get; }
		[DispId(1610678283)]
		BACTransportErrors Error { [MethodImpl(MethodImplOptions.InternalCall)] get; }
	}

	/// <summary>
	/// Implementations are called by the component, so their member order must match the
	/// declaration, as with IBACTransport.
	/// </summary>
	[ComImport, Guid("DD000111-3E33-11D1-A006-0060088FF6B8"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), TypeLibType((System.Int16)(TypeLibTypeFlags.FOleAutomation))]
	public interface IBACTransportCallback
	{
		void StateChange([In] BACTransportStates nNewState);
		/// <summary>
		/// lBytesTotal gives the full outgoing size, so progress is lBytesSent / lBytesTotal, e.g.
		/// 512 of 2048 is 25%; ReceiveProgress gets no total, so only a running count can be shown.
		/// </summary>
		void SendProgress([In] int lBytesSent, [In] int lBytesTotal);
		void ReceiveProgress([In] int lBytesReceived);
		void Connected();
		void Disconnected();
		void SendReceiveComplete();
		void Error();
	}


	/// <summary>
	/// The numeric values are not in state order and must match the component's own values exactly;
	/// bacKeyStatusExtern is the zero default of an uninitialised field.
	/// </summary>
	public enum bacKeyStatus
	{
		bacKeyStatusNull = 8,
		bacKeyStatusInactive = 7,
		bacKeyStatusActive = 16,
		bacKeyStatusExtern = 0
	}



}; // BankingApplicationComponents
