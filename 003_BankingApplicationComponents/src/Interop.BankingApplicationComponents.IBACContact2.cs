using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace BankingApplicationComponents
{
	/// <summary>
	/// COM-imported interface; member order and DispIds must match the registered type library,
	/// since the runtime binds calls by vtable slot and dispatch ID, so members must not be
	/// reordered, removed or renumbered.
	/// </summary>
	[ComImport, TypeLibType((short) 4288), Guid("DD000145-3E33-11D1-A006-0060088FF6B8")]
	public interface IBACContact2 : IBACContact
	{
		[DispId(0x60020000)]
		int CountryCode { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020000)] get; }

		[DispId(0x60020001)]
		string BankCode { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020001)] [return: MarshalAs(UnmanagedType.BStr)] get; }

		[DispId(0x60020002)]
		string UserID { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020002)] [return: MarshalAs(UnmanagedType.BStr)] get; }

		[DispId(0x60020003)]
		BACAccountData AccountData { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020003)] [return: MarshalAs(UnmanagedType.Interface)] get; }

		[DispId(0x60020004)]
		BACBankData BankData { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020004)] [return: MarshalAs(UnmanagedType.Interface)] get; }

		/// <summary>
		/// Default member (DispId 0), so late-bound callers reach it as the object's default
		/// property; IndexerName keeps the "Fields" name visible to COM clients instead of the C#
		/// "Item".
		/// </summary>
		[IndexerName("Fields"), DispId(0)]
		string this[[In, MarshalAs(UnmanagedType.BStr)] string sName]
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0)]
			[param: In, MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[DispId(0x60020007), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		BACDialog NewDialog([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);

		/// <summary>
		/// nSignerRole defaults to bacSignerConfirms when omitted; the default is compiled into the
		/// caller, so changing it here does not affect already built callers.
		/// </summary>
		[DispId(0x60020008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void SignMessage([In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage, [In, MarshalAs(UnmanagedType.BStr)] string sPassphrase, [In] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);

		/// <summary>
		/// TypeLibFunc 0x40 marks this member hidden in the type library, so browsers and
		/// IntelliSense on the COM side do not list it, though it stays callable.
		/// </summary>
		[TypeLibFunc(0x40), DispId(0x60020009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		IBACSecurity Authenticate([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);

		/// <summary>
		/// DispId group 0x6003xxxx; these members take the IBACSecurity returned by Authenticate or
		/// AuthenticateUI rather than a passphrase.
		/// </summary>
		[DispId(0x60030000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short) 0x40)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetCustomerSystemID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);

		[TypeLibFunc(0x40), DispId(0x60030001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetSignatureID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);

		[TypeLibFunc(0x40), DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void SetCustomerSystemID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity, [In, MarshalAs(UnmanagedType.BStr)] string sCustomerSystemID);

		/// <summary>
		/// UI variant of NewDialog: takes no passphrase argument, unlike NewDialog.
		/// </summary>
		[DispId(0x60040000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		BACDialog NewDialogUI();

		[DispId(0x60040001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void SignMessageUI([In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage, [In] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);

		[TypeLibFunc(0x40), DispId(0x60040002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		IBACSecurity AuthenticateUI();

		/// <summary>
		/// Returns an int rather than bool; callers should not assume only 0 and 1 come back.
		/// </summary>
		[DispId(0x60050000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		int TransactionNeedsTAN([In, MarshalAs(UnmanagedType.BStr)] string sSegmentType);

		/// <summary>
		/// Create, Load, Save and Delete manage persistence of this profile; Load takes the
		/// identifier as a BSTR.
		/// </summary>
		[DispId(0x60060000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void Create();

		[DispId(0x60060001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void Load([In, MarshalAs(UnmanagedType.BStr)] string bstrID);

		[DispId(0x60060002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void Save();

		[DispId(0x60060003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void Delete();

		/// <summary>
		/// hWnd is passed as a 32-bit int, so on a 64-bit process a window handle must fit in 32
		/// bits when converted from IntPtr.
		/// </summary>
		[DispId(0x60060004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		BACDialogResults NewWizard([In] int hWnd);

		[DispId(0x60060005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		BACDialogResults Synchronize([In] int hWnd);

		[DispId(0x60060006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		BACDialogResults ChangePin([In] int hWnd);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060007)]
		BACDialogResults Edit([In] int hWnd);

		[DispId(0x60060008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		BACDialogResults LockKeys([In] int hWnd);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60070000)]
		BACDialogResults Execute([In] int hWnd, [In, MarshalAs(UnmanagedType.BStr)] string bsRequest);

		/// <summary>
		/// Each CanX query pairs with the BACDialogResults-returning action after it; call the
		/// query first to decide whether to offer the action.
		/// </summary>
		[DispId(0x60070001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		bool CanRequestTANList();

		[DispId(0x60070002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		BACDialogResults RequestTANList([In] int hWnd);

		[DispId(0x60070003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		bool CanActivateTANList();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60070004)]
		BACDialogResults ActivateTANList([In] int hWnd);

		[DispId(0x60070005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		bool CanLockTANList();

		[DispId(0x60070006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		BACDialogResults LockTANList([In] int hWnd);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60070007)]
		bool CanShowTANList();

		[DispId(0x60070008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		BACDialogResults ShowTANList([In] int hWnd);

		[DispId(0x60070009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		bool CanLockPIN();

		[DispId(0x6007000a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		BACDialogResults LockPIN([In] int hWnd);

		[DispId(0x6007000b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		bool CanUnlockPIN();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6007000c)]
		BACDialogResults UnlockPIN([In] int hWnd);

		[DispId(0x6007000d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		bool CanChangeTANMethod();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6007000e)]
		BACDialogResults ChangeTANMethod([In] int hWnd);

		[DispId(0x6007000f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		bool CanGenerateIniLetter();

		[DispId(0x60070010), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		BACDialogResults GenerateIniLetter([In] int hWnd);

		[DispId(0x60070011), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		bool CanChangePin();

		[DispId(0x60070012), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		bool CanLockKeys();

		/// <summary>
		/// Name spelled as in the type library; renaming it would break binding.
		/// </summary>
		[DispId(0x60070013), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		bool IsPersistant();

		/// <summary>
		/// Returns the PIN as a managed string, which stays in memory until collected.
		/// </summary>
		[DispId(0x60070014), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string QueryPin();

		[DispId(0x60070015), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		BACDialogResults ChangeConnection([In] int hWnd);

		[DispId(0x60070016), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		BACDialogResults ChangeHbciVersion([In] int hWnd);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60070017)]
		BACDialogResults ChangeUserId([In] int hWnd);
	}
}
