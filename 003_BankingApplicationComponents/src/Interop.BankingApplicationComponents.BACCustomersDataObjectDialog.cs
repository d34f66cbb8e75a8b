namespace BankingApplicationComponents
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("dd000011-3e33-11d1-a006-0060088ff6b8"), ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class BACCustomersClass : IBACCustomers, BACCustomers, System.Collections.IEnumerable
    {
        /// <summary>
        /// DispId -4 is the standard COM enumerator slot; FRestricted hides it from scripting
        /// clients, and changing the id would break enumeration by late-bound callers.
        /// </summary>
        [DispId(-4), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler,
                           MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
        [DispId(0x60030003)]
        public virtual extern int FindCustomer([In] int lCountryCode, [In, MarshalAs(UnmanagedType.BStr)] string sBankCode,
                                               [In, MarshalAs(UnmanagedType.BStr)] string sUserID);
        [DispId(0x60030004)]
        public virtual extern int FindContact([In, MarshalAs(UnmanagedType.BStr)] string sContact);
    }

// The COM class needs the registered component; stubs/BankingApplicationComponents stands in for it.
#if BAC_COM
    [Guid("dd000008-3e33-11d1-a006-0060088ff6b8"), ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class BACDataObjectClass : IBACDataObject2, BACDataObject, IBACDataObject
    {
        [DispId(0x60030000)]
        public virtual extern void Load([In, MarshalAs(UnmanagedType.BStr)] string sFilename);
        [DispId(0x60030001)]
        public virtual extern void Save();
        [DispId(0x60030002)]
        public virtual extern void SaveAs([In, MarshalAs(UnmanagedType.BStr)] string sFilename);
        [DispId(0x60030003)]
        public virtual extern void SaveCopyAs([In, MarshalAs(UnmanagedType.BStr)] string sFilename);
        /// <summary>
        /// Explicit implementations of the older IBACDataObject route to the same native methods,
        /// so callers holding either interface see the same behaviour.
        /// </summary>
        extern void BankingApplicationComponents.IBACDataObject.Load([In, MarshalAs(UnmanagedType.BStr)] string sFilename);
        extern void BankingApplicationComponents.IBACDataObject.Save();
        extern void BankingApplicationComponents.IBACDataObject.SaveAs([In, MarshalAs(UnmanagedType.BStr)] string sFilename);
        extern void BankingApplicationComponents.IBACDataObject.SaveCopyAs([In, MarshalAs(UnmanagedType.BStr)] string sFilename);
        extern bool BankingApplicationComponents.IBACDataObject.IsDirty { get; }
        extern string BankingApplicationComponents.IBACDataObject.CurrentFilename { [return: MarshalAs(UnmanagedType.BStr)] get; }

        /// <summary>
        /// The array is passed by reference in both directions, so the component may replace the
        /// caller's array; read the result from the variable after the call, not from an earlier
        /// copy.
        /// </summary>
        [DispId(0x60040000)]
        public virtual extern void PutData([In, Out] ref System.Array ppsaData);
        /// <summary>
        /// As with PutData, the caller's array reference may be replaced on return.
        /// </summary>
        [DispId(0x60040001)]
        public virtual extern void GetData([In, Out] ref System.Array ppsaData);
        extern void BankingApplicationComponents.IBACDataObject.PutData([In, Out] ref System.Array ppsaData);
        extern void BankingApplicationComponents.IBACDataObject.GetData([In, Out] ref System.Array ppsaData);
        [DispId(0x60050000)]
        public virtual extern void PutString([In, MarshalAs(UnmanagedType.BStr)] string sData);
        [DispId(0x60050001)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetString();
        /// <summary>
        /// Accepts any IUnknown; which interfaces the target must support is decided inside the
        /// component.
        /// </summary>
        [DispId(0x60050002)]
        public virtual extern void WriteToObject([In, MarshalAs(UnmanagedType.IUnknown)] object piObject);
        [DispId(0x60050003)]
        public virtual extern void ReadFromObject([In, MarshalAs(UnmanagedType.IUnknown)] object piObject);
    }
#endif

    /// <summary>
    /// Events come from the DBACDialogEvents source interface; the string is a null-separated list
    /// ending in a double null, so keep the trailing "\0\0" if interfaces are added.
    /// </summary>
    [Guid("dd00000d-3e33-11d1-a006-0060088ff6b8"), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("BankingApplicationComponents.DBACDialogEvents\0\0")]
    [ComImport]
    public class BACDialogClass : IBACDialog, BACDialog, DBACDialogEvents_Event, IBACDialog1
    {
        public virtual extern event DBACDialogEvents_OnStateChangeEventHandler OnStateChange;

        [DispId(0x60030000)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IBACMessage BeginDialog([In] BankingApplicationComponents.BACDialogTypes nDialogType = BACDialogTypes.bacDialogStandard,
                                                      [In, MarshalAs(UnmanagedType.BStr)] string sCustomerID = "",
                                                      [In, MarshalAs(UnmanagedType.Interface)] IBACMessage paBeginDialogMessage = null);
        [DispId(0x60030001)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IBACMessage EndDialog([In, MarshalAs(UnmanagedType.Interface)] IBACMessage paEndDialogMessage = null);
        /// <summary>
        /// Explicit IBACDialog1 versions keep the same defaults as the public methods, so callers
        /// through that interface can also leave the arguments out.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        extern IBACMessage BankingApplicationComponents.IBACDialog1.BeginDialog([In] BankingApplicationComponents.BACDialogTypes nDialogType = BACDialogTypes.bacDialogStandard,
                                                                               [In, MarshalAs(UnmanagedType.BStr)] string sCustomerID = "",
                                                                               [In, MarshalAs(UnmanagedType.Interface)] IBACMessage paBeginDialogMessage = null);
        [return: MarshalAs(UnmanagedType.Interface)]
        extern IBACMessage BankingApplicationComponents.IBACDialog1.EndDialog([In, MarshalAs(UnmanagedType.Interface)] IBACMessage paEndDialogMessage = null);
        [DispId(0x60030002)]
        public virtual extern void ExecuteMessage([In, MarshalAs(UnmanagedType.Interface)] IBACMessage paMessage);
        extern void BankingApplicationComponents.IBACDialog1.ExecuteMessage([In, MarshalAs(UnmanagedType.Interface)] IBACMessage paMessage);
        [DispId(0x60030003)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IBACMessage ExecuteSpecial([In] BankingApplicationComponents.BACSpecialTransactionTypes nTransactionType,
                                                         [In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage = null);
        [return: MarshalAs(UnmanagedType.Interface)]
        extern IBACMessage BankingApplicationComponents.IBACDialog1.ExecuteSpecial([In] BankingApplicationComponents.BACSpecialTransactionTypes nTransactionType,
                                                                                   [In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage = null);
        [DispId(0x60030004)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IBACMessage ExecuteSegment([In, MarshalAs(UnmanagedType.Interface)] IBACSegment piSegment);
        [return: MarshalAs(UnmanagedType.Interface)]
        extern IBACMessage BankingApplicationComponents.IBACDialog1.ExecuteSegment([In, MarshalAs(UnmanagedType.Interface)] IBACSegment piSegment);
        [DispId(0x60030005)]
        public virtual extern void Abort();
        extern void BankingApplicationComponents.IBACDialog1.Abort();

        /// <summary>
        /// These properties are reachable only through an IBACDialog1 reference, because this class
        /// declares no public members for them.
        /// </summary>
        extern BankingApplicationComponents.BACDialogStates BankingApplicationComponents.IBACDialog1.State { get; [param: In] set; }
        extern BankingApplicationComponents.BACDialogTypes BankingApplicationComponents.IBACDialog1.DialogType { get; [param: In] set; }
        extern string BankingApplicationComponents.IBACDialog1.CustomerID { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        extern string BankingApplicationComponents.IBACDialog1.DialogID { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        extern int BankingApplicationComponents.IBACDialog1.NextMessageSeqNo { get; [param: In] set; }
        /// <summary>
        /// Result code and text of the last bank response, as reported by the component.
        /// </summary>
        extern int BankingApplicationComponents.IBACDialog1.HBCIResultCode { get; }
        extern string BankingApplicationComponents.IBACDialog1.HBCIResult { [return: MarshalAs(UnmanagedType.BStr)] get; }
        extern BankingApplicationComponents.BACSegments BankingApplicationComponents.IBACDialog1.BankNotices { [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern object BankingApplicationComponents.IBACDialog1.SynchronizationResult { [return: MarshalAs(UnmanagedType.Struct)] get; }
        extern int BankingApplicationComponents.IBACDialog1.HBCIVersion { get; [param: In] set; }
        extern BankingApplicationComponents.BACDialogLanguages BankingApplicationComponents.IBACDialog1.Language { get; [param: In] set; }
        extern bool BankingApplicationComponents.IBACDialog1.AutoSignature { get; [param: In] set; }
        extern int BankingApplicationComponents.IBACDialog1.Timeout { get; [param: In] set; }
        extern bool BankingApplicationComponents.IBACDialog1.Asynchronous { get; [param: In] set; }
        extern BankingApplicationComponents.IBACCustomer BankingApplicationComponents.IBACDialog1.Customer { [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern BankingApplicationComponents.IBACSecurity BankingApplicationComponents.IBACDialog1.Security { [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern BankingApplicationComponents.IBACTransport BankingApplicationComponents.IBACDialog1.Transport { [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// Carries no DispId, so late-bound callers cannot reach it through this declaration; it
        /// takes a security object and a special transaction type, with an optional message.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IBACMessage ChangeSecurityMedia([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity,
                                                              [In] BankingApplicationComponents.BACSpecialTransactionTypes nTransactionType,
                                                              [In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage = null);
    }

    public enum BACDialogLanguages
    {
        /// <summary>
        /// Zero selects the component's default language rather than a specific one.
        /// </summary>
        bacDialogLanguageDefault = 0,
        bacDialogLanguageGerman = 1,
        bacDialogLanguageEnglish = 2,
        bacDialogLanguageFrench = 3,
    }

    public enum BACDialogResults
    {
        bacDialogResultOK = 0,
        bacDialogResultCancelled = 1,
    }

    /// <summary>
    /// The states are single bits (1, 2, 4, 8, 0x10, 0x20), so a mask such as bacDialogReady |
    /// bacDialogExecuting = 12 can test for several states at once.
    /// </summary>
    public enum BACDialogStates
    {
        bacDialogIdle = 1,
        bacDialogBeginning = 2,
        bacDialogReady = 4,
        bacDialogExecuting = 8,
        bacDialogEnding = 0x10,
        bacDialogAborted = 0x20,
    }

    public enum BACDialogTypes
    {
        /// <summary>
        /// Zero means no dialog type, which is different from the default bacDialogStandard used by
        /// BeginDialog.
        /// </summary>
        bacDialogNone = 0,
        bacDialogStandard = 1,
        bacDialogAnonymous = 2,
        bacDialogSynchronizeCustomerSystemID = 3,
        bacDialogSynchronizeMessageSeqNo = 4,
        bacDialogSynchronizeSignatureID = 5,
        bacDialogRequestCommunicationParameters = 6,
        bacDialogUpdateUserKeys = 7,
        bacDialogRequestBankKeys = 8,
        bacDialogSubmitUserKeys = 9,
        bacDialogBlockUserKeys = 10,
        bacDialogBlockUserKeysAnonymous = 11,
    }

    /// <summary>
    /// Mixed notation: 0x10 to 0x13 are 16 to 19, then 20, then 0x15 is 21, so the values run
    /// without gaps from 0 to 21.
    /// </summary>
    public enum BACFormatType
    {
        bacFormatUnknown = 0,
        bacFormatAlphanumeric = 1,
        bacFormatText = 2,
        bacFormatNumeric = 3,
        bacFormatDigits = 4,
        bacFormatFloat = 5,
        bacFormatDTAText = 6,
        bacFormatByteVector = 7,
        bacFormatHexString = 8,
        bacFormatObject = 9,
        bacFormatYesNo = 10,
        bacFormatDate = 11,
        bacFormatVirtualDate = 12,
        bacFormatTime = 13,
        bacFormatID = 14,
        bacFormatCountryCode = 15,
        bacFormatCurrency = 0x10,
        bacFormatValue = 0x11,
        bacFormatDEG = 0x12,
        bacFormatGDG = 0x13,
        bacFormatUnicode = 20,
        bacFormatRawText = 0x15,
    }

    public enum BACGlobals
    {
        /// <summary>
        /// 0xc9 is 201 in decimal.
        /// </summary>
        bacVersionHBCI = 0xc9,
        /// <summary>
        /// The error codes run in sequence from 0x2710 (10000) to 0x2717 (10007); new codes should
        /// not reuse values in this range.
        /// </summary>
        bacErrorCantBuildMessage = 0x2710,
        bacErrorTransportFailure = 0x2711,
        bacErrorCantParseMessage = 0x2712,
        bacErrorDialogAborted = 0x2713,
        bacErrorTimeout = 0x2714,
        bacErrorSecurity = 0x2715,
        bacErrorCustomerSystemID = 0x2716,
        bacErrorNoPINTANSecurity = 0x2717,
    }

    /// <summary>
    /// The values are not contiguous (1, then 6 to 10), so don't treat them as array indexes.
    /// </summary>
    public enum BACKeyAttributes
    {
        bacKeyStatus = 1,
        bacKeyNumber = 6,
        bacKeyVersion = 7,
        bacKeyModulus = 8,
        bacKeyCertificateType = 9,
        bacKeyCertificate = 10,
    }

    /// <summary>
    /// Values are mixed hex and decimal: 150 is 0x96, so bank keys are 0x91 and 0x96 while user
    /// keys are 0x81 and 0x86.
    /// </summary>
    public enum BACKeyIDs
    {
        /// <summary>
        /// Zero marks no key; keep it the only zero value so an unset field reads as invalid.
        /// </summary>
        bacInvalidKeyID = 0,
        bacUserCipheringKeyID = 0x86,
        bacUserSignatureKeyID = 0x81,
        bacBankCipheringKeyID = 150,
        bacBankSignatureKeyID = 0x91,
        bacTempCipheringKeyID = 0x8e,
        bacTempSignatureKeyID = 0x8f,
        /// <summary>
        /// The PIN, PIN/TAN and digital-signature IDs start at 0x100 (256), above the byte range
        /// the other key IDs use.
        /// </summary>
        bacUserPINKeyID = 0x100,
        bacUserPINTANKeyID = 0x101,
        bacUserDigSigKeyID = 0x102,
    }

}
