/*
 * Declares the managed view of a COM SMS component: enums whose integer values cross the COM
 * boundary, and two imported COM classes whose extern methods the runtime forwards to the
 * underlying COM object. SMS_SuiteAdapterClass is the entry point. It creates ShortMessage objects
 * and sends them, reads, stores and deletes messages by memory location and index, reads and
 * writes settings, and creates, finds and saves GMSPicture objects. ShortMessageClass exposes
 * timestamp, validity period and user data header fields of one message. No managed state is kept;
 * every call goes straight to the component, and because no method is marked PreserveSig, a
 * failing HRESULT is raised as an exception.
 */
namespace SMS3ASuiteLib {
	/// <summary>
	/// The Guid identifies this enum in the type library, and the member values below must stay
	/// numerically identical to the component's, since only the integer crosses the COM boundary.
	/// </summary>
	[System.Runtime.InteropServices.Guid("475AF0E5-14FD-11D3-B1FF-006097838405")]
	public enum SMS_MESSAGE_TYPE {
		/// <summary>
		/// A C# enum accepts any Int32, so a value outside 0–5 coming back from the component casts
		/// here without error; a switch over this enum needs a default branch.
		/// </summary>
		DELIVER_MESSAGE = 0,
		STATUS_REPORT_MESSAGE = 1,
		SUBMIT_MESSAGE = 2,
		COMMAND_MESSAGE = 3,
		MO_UNDEFINED_MESSAGE = 4,
		MT_UNDEFINED_MESSAGE = 5,
	}

	[System.Runtime.InteropServices.ComImport()]
	[System.Runtime.InteropServices.ComSourceInterfaces("SMS3ASuiteLib.ISMSReceiveNotify\0\0")]
	[System.Runtime.InteropServices.TypeLibType(((System.Int16)(2)))]
	[System.Runtime.InteropServices.ClassInterface(((System.Int16)(0)))]
	[System.Runtime.InteropServices.Guid("2E6EB774-804D-11D1-B1FC-006097838405")]
	public partial class SMS_SuiteAdapterClass : ISMSSend, SMS_SuiteAdapter, ISMSReceiveNotify_Event, ISMSMemory, ISMSSettings, IGraphicalMS {
		
		/// <summary>
		/// ComImport with the class Guid lets `new SMS_SuiteAdapterClass()` create the COM object,
		/// and ClassInterface 0 (None) means calls go only through the implemented interfaces.
		/// ComSourceInterfaces names ISMSReceiveNotify in a null-separated, double-null-terminated
		/// list, which, together with ISMSReceiveNotify_Event, lets callers attach .NET handlers to
		/// the component's events. CreateShortMsg returns an interface pointer marshaled as
		/// ShortMessage, the type that Send accepts.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
		public virtual extern  ShortMessage CreateShortMsg();
		
		/// <summary>
		/// The message goes in as an interface pointer marked In, so nothing is marshaled back
		/// through this parameter.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void Send([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ShortMessage pSMS);
		
		/// <summary>
		/// Public GetLastError, Terminate and StartListeningEvents serve every interface not given
		/// its own explicit version. The ISMSMemory and ISMSSettings versions below are separate,
		/// so which one runs depends on the static type of the reference used.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  EltenorAdapterError GetLastError();
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void Terminate();
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void StartListeningEvents();
		
		/// <summary>
		/// Reachable only through an ISMSMemory reference; calling CreateShortMsg on a class-typed
		/// variable binds to the public method above instead.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
		extern  ShortMessage ISMSMemory.CreateShortMsg() ;
		
		/// <summary>
		/// A slot is selected by the memory location together with the Int32 index; both arguments
		/// are input only.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void Delete([System.Runtime.InteropServices.In()] SMS_MEMORY_LOCATION SMSMemory, [System.Runtime.InteropServices.In()] System.Int32 SMSIndex);
		
		/// <summary>
		/// ppSMS is assigned by the component. MarkMessageAsRead is an Int32 rather than a Boolean,
		/// so the flag crosses as a 32-bit integer.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void Read([System.Runtime.InteropServices.In()] SMS_MEMORY_LOCATION SMSMemory, [System.Runtime.InteropServices.In()] System.Int32 SMSIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] out  ShortMessage ppSMS, [System.Runtime.InteropServices.In()] System.Int32 MarkMessageAsRead);
		
		/// <summary>
		/// Writes pSMS to the slot named by location and index; the message pointer is input only.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void Store([System.Runtime.InteropServices.In()] SMS_MEMORY_LOCATION SMSMemory, [System.Runtime.InteropServices.In()] System.Int32 SMSIndex, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ShortMessage pSMS);
		
		/// <summary>
		/// This getter and the ones after it return nothing directly; each count arrives through an
		/// out Int32, so the caller needs a variable for every result.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void GetCapasityInME(out  System.Int32 pMESMSMemorySize);
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void GetCapasityInSIM(out  System.Int32 pSIMSMSMemorySize);
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void GetNumberOfMessagesInME(out  System.Int32 pAmountOfMessagesInMESMSMemory);
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void GetNumberOfMessagesInSIM(out  System.Int32 pAmountOfMessagesInSIMSMSMemory);
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void GetNumberOfUnreadInME(out  System.Int32 pAmountOfUnreadMessagesInMESMSMemory);
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void GetNumberOfUnreadInSIM(out  System.Int32 pAmountOfUnreadMessagesInSIMSMSMemory);
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void GetMemoryConfiguration(out  System.Int32 pMemoryStatus);
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void GetCapasityOfParamSets(out  System.Int32 pAmountOfParamSets);
		
		/// <summary>
		/// Eight Int32 outputs are filled in this fixed positional order. Swapping two arguments
		/// still compiles, because all of them share one type, and it silently mixes up sizes,
		/// counts and configuration.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void GetSMSMemoryStatus(out  System.Int32 pMESize, out  System.Int32 pSIMSize, out  System.Int32 pMessagesInME, out  System.Int32 pMessagesInSIM, out  System.Int32 pUnreadInME, out  System.Int32 pUnreadInSIM, out  System.Int32 pMemoryConfiguration, out  System.Int32 pCapasityOfParamSets);
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		extern  EltenorAdapterError ISMSMemory.GetLastError() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		extern  void ISMSMemory.Terminate() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		extern  void ISMSMemory.StartListeningEvents() ;
		
		/// <summary>
		/// The Get and Set pair move the same two Int32 values, in the same order, in opposite
		/// directions.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void GetCommonSMSSettings(out  System.Int32 pStatusReportRequest, out  System.Int32 pReplyPath);
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void SetCommonSMSSettings([System.Runtime.InteropServices.In()] System.Int32 StatusReportRequest, [System.Runtime.InteropServices.In()] System.Int32 ReplyPath);
		
		/// <summary>
		/// The two strings are marshaled as BSTRs; the marshaler turns each returned BSTR into a
		/// managed string and frees it. Protocol identifier, coding scheme and validity period come
		/// back as single bytes.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void GetSMSParametersSet([System.Runtime.InteropServices.In()] System.Int32 ParameterSetIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out  System.String pParameterSetName, out  System.Byte pProtocolIdentifier, out  System.Byte pDataCodingScheme, out  System.Byte pValidityPeriod, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out  System.String pSCAddress);
		
		/// <summary>
		/// The managed strings are converted into BSTRs for the duration of the call. The byte
		/// parameters limit each of these fields to 0–255.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void SetSMSParametersSet([System.Runtime.InteropServices.In()] System.Int32 ParameterSetIndex, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] System.String ParameterSetName, [System.Runtime.InteropServices.In()] System.Byte ProtocolIdentifier, [System.Runtime.InteropServices.In()] System.Byte DataCodingScheme, [System.Runtime.InteropServices.In()] System.Byte ValidityPeriod, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] System.String SCAddress);
		
		/// <summary>
		/// Five single bytes pass in this fixed order; nothing on the managed side checks their
		/// combination.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void SetRoutingParameters([System.Runtime.InteropServices.In()] System.Byte PDUType, [System.Runtime.InteropServices.In()] System.Byte RoutingType, [System.Runtime.InteropServices.In()] System.Byte RoutingByte1, [System.Runtime.InteropServices.In()] System.Byte RoutingByte2, [System.Runtime.InteropServices.In()] System.Byte RoutingByte3);
		
		/// <summary>
		/// Explicit ISMSSettings versions of the shared members, reachable only through an
		/// ISMSSettings reference.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		extern  EltenorAdapterError ISMSSettings.GetLastError() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		extern  void ISMSSettings.Terminate() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		extern  void ISMSSettings.StartListeningEvents() ;
		
		/// <summary>
		/// Returns a new GMSPicture interface pointer created by the component, the type that
		/// SaveGMS accepts.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
		public virtual extern  GMSPicture CreateGMSObject();
		
		/// <summary>
		/// Status and pNext are [In, Out] by-ref: their current values are sent to the component
		/// and replaced on return. C# also requires both to be assigned before the call.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
		public virtual extern  GMSPicture FindNextGMS([System.Runtime.InteropServices.In()] System.Boolean updateStatus, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref STORAGE_STATUS Status, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref System.Int16 pNext);
		
		/// <summary>
		/// Status and the picture pointer are input only, while pIndex is sent in and overwritten
		/// with the component's value on return.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void SaveGMS([System.Runtime.InteropServices.In()] STORAGE_STATUS Status, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GMSPicture pIPicture, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref System.Int16 pIndex);
	}
	
	/// <summary>
	/// Values 0–4 cross COM as plain integers and must keep these exact numbers.
	/// </summary>
	[System.Runtime.InteropServices.Guid("1577C341-174C-11D3-B1FF-006097838405")]
	public enum STORAGE_STATUS {
		NOT_SENT_FROM_PHONE = 0,
		SENT_FROM_PHONE = 1,
		DELIVERED = 2,
		READ_FROM_PHONE = 3,
		NOT_READ_FROM_PHONE = 4,
	}
	
	/// <summary>
	/// Imported the same way as the adapter class: the Guid lets `new ShortMessageClass()` create
	/// the COM object, and with ClassInterface None, calls go through IShortMessage or
	/// ShortMessage. Unlike the adapter, this class is not partial.
	/// </summary>
	[System.Runtime.InteropServices.ComImport()]
	[System.Runtime.InteropServices.Guid("3369A2C6-E58F-11D1-B1FC-006097838405")]
	[System.Runtime.InteropServices.ClassInterface(((System.Int16)(0)))]
	[System.Runtime.InteropServices.TypeLibType(((System.Int16)(2)))]
	public class ShortMessageClass : IShortMessage, ShortMessage {
		
		/// <summary>
		/// Seven Int32 parts are passed in the order year, month, day, hour, minute, second, time
		/// zone. The managed side validates none of them, so any range checks happen in the
		/// component.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void put_ValidityPeriodAbsolute([System.Runtime.InteropServices.In()] System.Int32 year, [System.Runtime.InteropServices.In()] System.Int32 month, [System.Runtime.InteropServices.In()] System.Int32 day, [System.Runtime.InteropServices.In()] System.Int32 hour, [System.Runtime.InteropServices.In()] System.Int32 minute, [System.Runtime.InteropServices.In()] System.Int32 second, [System.Runtime.InteropServices.In()] System.Int32 timeZone);
		
		/// <summary>
		/// Returns the same seven parts, through out parameters, in the same order its put
		/// counterpart takes them.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void get_ValidityPeriodAbsolute(out  System.Int32 pYear, out  System.Int32 pMonth, out  System.Int32 pDay, out  System.Int32 pHour, out  System.Int32 pMinute, out  System.Int32 pSecond, out  System.Int32 pTimeZone);
		
		/// <summary>
		/// Seven raw bytes, with the functionality indicator first; the managed side does no
		/// encoding or checks.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void put_ValidityPeriodEnhanced([System.Runtime.InteropServices.In()] System.Byte functionalityIndicator, [System.Runtime.InteropServices.In()] System.Byte byte2, [System.Runtime.InteropServices.In()] System.Byte byte3, [System.Runtime.InteropServices.In()] System.Byte byte4, [System.Runtime.InteropServices.In()] System.Byte byte5, [System.Runtime.InteropServices.In()] System.Byte byte6, [System.Runtime.InteropServices.In()] System.Byte byte7);
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void get_ValidityPeriodEnhanced(out  System.Byte pFunctionalityIndicator, out  System.Byte pByte2, out  System.Byte pByte3, out  System.Byte pByte4, out  System.Byte pByte5, out  System.Byte pByte6, out  System.Byte pByte7);
		
		/// <summary>
		/// Uses the same seven-Int32 layout and order as the absolute validity period accessors.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void get_SCTimeStamp(out  System.Int32 pYear, out  System.Int32 pMonth, out  System.Int32 pDay, out  System.Int32 pHour, out  System.Int32 pMinute, out  System.Int32 pSecond, out  System.Int32 pTimeZone);
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		public virtual extern  void put_SCTimeStamp([System.Runtime.InteropServices.In()] System.Int32 year, [System.Runtime.InteropServices.In()] System.Int32 month, [System.Runtime.InteropServices.In()] System.Int32 day, [System.Runtime.InteropServices.In()] System.Int32 hour, [System.Runtime.InteropServices.In()] System.Int32 minute, [System.Runtime.InteropServices.In()] System.Int32 second, [System.Runtime.InteropServices.In()] System.Int32 timeZone);
		
		/// <summary>
		/// index selects one byte of the user data header. SpecialName marks this method and
		/// set_UserDataHeader as a property accessor pair, but C# callers still invoke them as
		/// ordinary methods with the index argument.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.CompilerServices.SpecialName()]
		public virtual extern  System.Byte get_UserDataHeader([System.Runtime.InteropServices.In()] System.Int32 index);
		
		/// <summary>
		/// Writes pVal to the header byte at index; any bounds handling for index happens in the
		/// component.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.CompilerServices.SpecialName()]
		public virtual extern  void set_UserDataHeader([System.Runtime.InteropServices.In()] System.Int32 index, [System.Runtime.InteropServices.In()] System.Byte pVal);
	}
	
	/// <summary>
	/// These values cross COM as integers, so their numbers must match the component's.
	/// </summary>
	[System.Runtime.InteropServices.Guid("475AF0E3-14FD-11D3-B1FF-006097838405")]
	public enum USER_DATA_FORMAT {
		DATA_CODING_SCHEME_BASED = 0,
		DEFAULT_ALPHABET_7_BIT = 1,
		DATA_8_BIT = 2,
		UNICODE_16_BIT = 3,
	}
	
	/// <summary>
	/// Values 0–3 are passed as integers and must keep these exact numbers; as with the other
	/// enums, an unlisted value still casts without error.
	/// </summary>
	[System.Runtime.InteropServices.Guid("F1D64502-176A-11D3-B1FF-006097838405")]
	public enum VALIDITY_PERIOD_FORMAT {
		NOT_PRESENT = 0,
		RELATIVE_FORMAT = 1,
		ENHANCED_FORMAT = 2,
		ABSOLUTE_FORMAT = 3,
	}
}
