/*
 * Declares the managed side of a set of COM interfaces for short messages: sending, storing and
 * reading messages, message settings, message objects and a picture-message store, plus the enums
 * their methods exchange. Calls on these interfaces go through COM interop. None of the methods
 * carries PreserveSig, so a failing HRESULT from the native side surfaces as an exception, and
 * values come back through out or ref parameters. Notifications travel the other way through
 * ISMSReceiveNotify, which ISMSReceiveNotify_SinkHelper implements by forwarding each incoming
 * call to a delegate held in a public field. Member order, signatures and enum values form a
 * binary contract with the native definitions.
 */
namespace SMS3ASuiteLib {
    /// <summary>
    /// The class is hidden from type library browsers and gets no class interface, so COM clients
    /// reach it only through ISMSReceiveNotify. Each callback checks its own delegate field and
    /// does nothing when that field is null, so a notification with no subscriber is silently
    /// dropped rather than failing back to the caller.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class ISMSReceiveNotify_SinkHelper : ISMSReceiveNotify {
        /// <summary>
        /// Handler for ShortMsgReceived. Because this is a plain public field, assigning it
        /// replaces any earlier handler. Combining handlers with += keeps several, and they run in
        /// the order they were added.
        /// </summary>
        public ISMSReceiveNotify_ShortMsgReceivedEventHandler m_ShortMsgReceivedDelegate;
        /// <summary>
        /// Handler for SMSMemoryFull. A null value means the notification is ignored.
        /// </summary>
        public ISMSReceiveNotify_SMSMemoryFullEventHandler m_SMSMemoryFullDelegate;
        /// <summary>
        /// The constructor sets this to zero and this class never touches it again. It is public so
        /// the code that owns the sink can store and read back its own value here.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Handler for ShortMsgSent. Like the other two delegate fields, null means the
        /// notification is ignored.
        /// </summary>
        public ISMSReceiveNotify_ShortMsgSentEventHandler m_ShortMsgSentDelegate;
        /// <summary>
        /// Called by the component through ISMSReceiveNotify. The location, index and message go to
        /// the handler unchanged, and the handler runs synchronously on the calling thread. A slow
        /// handler therefore delays the caller, and an exception the handler throws propagates out
        /// of this method.
        /// </summary>
        public void ShortMsgReceived(SMS_MEMORY_LOCATION SMSMemory, int index, ShortMessage pSMS) {
            if (m_ShortMsgReceivedDelegate != null) {
                m_ShortMsgReceivedDelegate(SMSMemory, index, pSMS);
                return;
            }
        }

        /// <summary>
        /// Forwards the memory-full notification for the given location. With no handler assigned,
        /// the call returns without effect.
        /// </summary>
        public void SMSMemoryFull(SMS_MEMORY_LOCATION SMSMemory) {
            if (m_SMSMemoryFullDelegate != null) {
                m_SMSMemoryFullDelegate(SMSMemory);
                return;
            }
        }

        /// <summary>
        /// Forwards the sent-message notification with the message object exactly as received. With
        /// no handler assigned, it is a no-op.
        /// </summary>
        public void ShortMsgSent(ShortMessage pSMS) {
            if (m_ShortMsgSentDelegate != null) {
                m_ShortMsgSentDelegate(pSMS);
                return;
            }
        }

        /// <summary>
        /// The constructor is internal, so only code in this assembly can create sinks. All three
        /// delegates start null, so a new sink drops every notification until handlers are
        /// assigned.
        /// </summary>
        internal ISMSReceiveNotify_SinkHelper() {
            m_dwCookie = 0;
            m_ShortMsgReceivedDelegate = null;
            m_SMSMemoryFullDelegate = null;
            m_ShortMsgSentDelegate = null;
        }
    }
    /// <summary>
    /// IUnknown-based interfaces bind methods by vtable slot in declaration order. Inserting,
    /// removing or reordering members shifts the slots, and calls then land on the wrong native
    /// function.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("8829E754-FA43-4D8D-B009-DB4024BE200E")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface IGraphicalMS {
        /// <summary>
        /// Returns a new picture object from the component, marshaled as an interface pointer.
        /// </summary>
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        GMSPicture CreateGMSObject();

        /// <summary>
        /// Status and pNext travel by reference in both directions, so the caller must initialize
        /// them before the call and read their updated values afterwards. updateStatus is input
        /// only.
        /// </summary>
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        GMSPicture FindNextGMS([System.Runtime.InteropServices.In] bool updateStatus, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref STORAGE_STATUS Status, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short pNext);

        /// <summary>
        /// Status and the picture are input only. pIndex is passed in and may come back with a
        /// different value, so read it after the call instead of assuming it still holds what was
        /// passed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SaveGMS([System.Runtime.InteropServices.In] STORAGE_STATUS Status, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] GMSPicture pIPicture, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.Out] ref short pIndex);
    }
    /// <summary>
    /// The same vtable-order rule as IGraphicalMS applies here. Messages in this store are
    /// addressed by an SMS_MEMORY_LOCATION plus an integer index.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    [System.Runtime.InteropServices.Guid("0EC2D401-E8BC-11D1-B1FC-006097838405")]
    public interface ISMSMemory {
        /// <summary>
        /// Yields a new ShortMessage, the same type that Store accepts and Read returns.
        /// </summary>
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        ShortMessage CreateShortMsg();

        /// <summary>
        /// The location and index together identify one slot. Read and Store take the same pair.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Delete([System.Runtime.InteropServices.In] SMS_MEMORY_LOCATION SMSMemory, [System.Runtime.InteropServices.In] int SMSIndex);

        /// <summary>
        /// ppSMS is output only, so whatever the caller's variable held before is replaced.
        /// MarkMessageAsRead is an int passed by value, not a bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Read([System.Runtime.InteropServices.In] SMS_MEMORY_LOCATION SMSMemory, [System.Runtime.InteropServices.In] int SMSIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] out ShortMessage ppSMS, [System.Runtime.InteropServices.In] int MarkMessageAsRead);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Store([System.Runtime.InteropServices.In] SMS_MEMORY_LOCATION SMSMemory, [System.Runtime.InteropServices.In] int SMSIndex, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ShortMessage pSMS);

        /// <summary>
        /// This and the getters below return void and hand back their single value through an out
        /// int. The native return value carries the HRESULT, which the runtime turns into an
        /// exception on failure.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetCapasityInME(out int pMESMSMemorySize);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetCapasityInSIM(out int pSIMSMSMemorySize);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetNumberOfMessagesInME(out int pAmountOfMessagesInMESMSMemory);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetNumberOfMessagesInSIM(out int pAmountOfMessagesInSIMSMSMemory);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetNumberOfUnreadInME(out int pAmountOfUnreadMessagesInMESMSMemory);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetNumberOfUnreadInSIM(out int pAmountOfUnreadMessagesInSIMSMSMemory);

        /// <summary>
        /// pMemoryStatus is a bare integer code. No enum in this namespace gives its values names.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetMemoryConfiguration(out int pMemoryStatus);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetCapasityOfParamSets(out int pAmountOfParamSets);

        /// <summary>
        /// Its eight out parameters line up, by name and order, with the eight single-value getters
        /// declared just above, from the ME capacity through to the parameter-set capacity.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetSMSMemoryStatus(out int pMESize, out int pSIMSize, out int pMessagesInME, out int pMessagesInSIM, out int pUnreadInME, out int pUnreadInSIM, out int pMemoryConfiguration, out int pCapasityOfParamSets);

        /// <summary>
        /// Unlike the getters, this returns the error code directly. errNoError, value 0, is also
        /// the enum's default value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        EltenorAdapterError GetLastError();

        /// <summary>
        /// ISMSSend and ISMSSettings also end with Terminate and StartListeningEvents. Each
        /// interface has its own vtable, so these declarations are not interchangeable between
        /// them.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Terminate();

        /// <summary>
        /// This takes no arguments, so no sink is passed through this call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StartListeningEvents();
    }
    /// <summary>
    /// Matches ISMSReceiveNotify.SMSMemoryFull parameter for parameter. ComVisible(false) keeps the
    /// delegate type out of COM's view; COM reaches the handler only through the sink helper.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void ISMSReceiveNotify_SMSMemoryFullEventHandler([System.Runtime.InteropServices.In] SMS_MEMORY_LOCATION SMSMemory);

    /// <summary>
    /// The signature mirrors ISMSReceiveNotify.ShortMsgReceived, so the sink can forward its three
    /// arguments unchanged.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void ISMSReceiveNotify_ShortMsgReceivedEventHandler([System.Runtime.InteropServices.In] SMS_MEMORY_LOCATION SMSMemory, [System.Runtime.InteropServices.In] int index, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ShortMessage pSMS);

    /// <summary>
    /// Mirrors ISMSReceiveNotify.ShortMsgSent and its single message argument.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void ISMSReceiveNotify_ShortMsgSentEventHandler([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ShortMessage pSMS);

    /// <summary>
    /// This is the callback interface the sink helper implements, and the component calls into it.
    /// Its signatures and their order must stay identical to the native interface, or incoming
    /// calls reach the wrong method.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("0EC2D403-E8BC-11D1-B1FC-006097838405")]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    public interface ISMSReceiveNotify {
        /// <summary>
        /// The message arrives as an interface pointer together with the location and index it
        /// occupies.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ShortMsgReceived([System.Runtime.InteropServices.In] SMS_MEMORY_LOCATION SMSMemory, [System.Runtime.InteropServices.In] int index, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ShortMessage pSMS);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SMSMemoryFull([System.Runtime.InteropServices.In] SMS_MEMORY_LOCATION SMSMemory);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ShortMsgSent([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ShortMessage pSMS);
    }
    /// <summary>
    /// CreateShortMsg, GetLastError, Terminate and StartListeningEvents share names with ISMSMemory
    /// but occupy slots in a separate interface.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.Guid("3369A2C4-E58F-11D1-B1FC-006097838405")]
    public interface ISMSSend {
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        ShortMessage CreateShortMsg();

        /// <summary>
        /// pSMS is input only. A failing HRESULT surfaces as an exception from this call, and
        /// GetLastError returns an EltenorAdapterError code.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Send([System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ShortMessage pSMS);

        /// <summary>
        /// Same return style as ISMSMemory.GetLastError: the code is the return value, and 0 means
        /// errNoError.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        EltenorAdapterError GetLastError();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Terminate();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StartListeningEvents();
    }
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    [System.Runtime.InteropServices.Guid("0EC2D402-E8BC-11D1-B1FC-006097838405")]
    public interface ISMSSettings {
        /// <summary>
        /// Both values come back as plain ints. SetCommonSMSSettings takes the same two values in
        /// the same order.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetCommonSMSSettings(out int pStatusReportRequest, out int pReplyPath);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetCommonSMSSettings([System.Runtime.InteropServices.In] int StatusReportRequest, [System.Runtime.InteropServices.In] int ReplyPath);

        /// <summary>
        /// Reads the set numbered ParameterSetIndex. The two strings cross as BSTRs, which the
        /// marshaler converts to managed strings, and the three codes come back as one byte each.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetSMSParametersSet([System.Runtime.InteropServices.In] int ParameterSetIndex, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string pParameterSetName, out byte pProtocolIdentifier, out byte pDataCodingScheme, out byte pValidityPeriod, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string pSCAddress);

        /// <summary>
        /// Mirrors GetSMSParametersSet with every output turned into an input, kept in the same
        /// order.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetSMSParametersSet([System.Runtime.InteropServices.In] int ParameterSetIndex, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ParameterSetName, [System.Runtime.InteropServices.In] byte ProtocolIdentifier, [System.Runtime.InteropServices.In] byte DataCodingScheme, [System.Runtime.InteropServices.In] byte ValidityPeriod, [System.Runtime.InteropServices.In] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string SCAddress);

        /// <summary>
        /// Takes five single-byte values by value and hands nothing back beyond the HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetRoutingParameters([System.Runtime.InteropServices.In] byte PDUType, [System.Runtime.InteropServices.In] byte RoutingType, [System.Runtime.InteropServices.In] byte RoutingByte1, [System.Runtime.InteropServices.In] byte RoutingByte2, [System.Runtime.InteropServices.In] byte RoutingByte3);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        EltenorAdapterError GetLastError();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Terminate();

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StartListeningEvents();
    }
    /// <summary>
    /// Each value here is exposed as an explicit pair of get_ and put_ methods rather than a
    /// property. Their declaration order fixes their vtable slots.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.Guid("3369A2C5-E58F-11D1-B1FC-006097838405")]
    public interface IShortMessage {
        /// <summary>
        /// Takes seven ints by value: six date and time fields followed by timeZone.
        /// get_ValidityPeriodAbsolute returns the same seven in the same order.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void put_ValidityPeriodAbsolute([System.Runtime.InteropServices.In] int year, [System.Runtime.InteropServices.In] int month, [System.Runtime.InteropServices.In] int day, [System.Runtime.InteropServices.In] int hour, [System.Runtime.InteropServices.In] int minute, [System.Runtime.InteropServices.In] int second, [System.Runtime.InteropServices.In] int timeZone);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void get_ValidityPeriodAbsolute(out int pYear, out int pMonth, out int pDay, out int pHour, out int pMinute, out int pSecond, out int pTimeZone);

        /// <summary>
        /// Takes seven raw bytes. Only the first has a descriptive name; the rest are positional.
        /// get_ValidityPeriodEnhanced reads them back in the same order.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void put_ValidityPeriodEnhanced([System.Runtime.InteropServices.In] byte functionalityIndicator, [System.Runtime.InteropServices.In] byte byte2, [System.Runtime.InteropServices.In] byte byte3, [System.Runtime.InteropServices.In] byte byte4, [System.Runtime.InteropServices.In] byte byte5, [System.Runtime.InteropServices.In] byte byte6, [System.Runtime.InteropServices.In] byte byte7);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void get_ValidityPeriodEnhanced(out byte pFunctionalityIndicator, out byte pByte2, out byte pByte3, out byte pByte4, out byte pByte5, out byte pByte6, out byte pByte7);

        /// <summary>
        /// Here the getter comes before the setter, the reverse of the two validity-period pairs.
        /// Since vtable slots follow declaration order, this order must be kept as written.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void get_SCTimeStamp(out int pYear, out int pMonth, out int pDay, out int pHour, out int pMinute, out int pSecond, out int pTimeZone);

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void put_SCTimeStamp([System.Runtime.InteropServices.In] int year, [System.Runtime.InteropServices.In] int month, [System.Runtime.InteropServices.In] int day, [System.Runtime.InteropServices.In] int hour, [System.Runtime.InteropServices.In] int minute, [System.Runtime.InteropServices.In] int second, [System.Runtime.InteropServices.In] int timeZone);

        /// <summary>
        /// SpecialName marks this method and set_UserDataHeader as the accessors of an indexed
        /// member. Each call reads one byte at the given index, so reading a whole header takes one
        /// call per index.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName]
        byte get_UserDataHeader([System.Runtime.InteropServices.In] int index);

        /// <summary>
        /// Writes pVal at the given index. The value comes after the index, as with an indexer
        /// setter.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName]
        void set_UserDataHeader([System.Runtime.InteropServices.In] int index, [System.Runtime.InteropServices.In] byte pVal);
    }
    /// <summary>
    /// These are the error codes returned by the GetLastError methods. The codes fall into blocks,
    /// each beginning one past a multiple of 256. For example, 5377 = 21 × 256 + 1 opens the
    /// calendar block and 6657 = 26 × 256 + 1 opens the SMS block. errUnknown is 7935 = 30 × 256 +
    /// 255, the top of the block that errInvalidLocation opens at 7681 = 30 × 256 + 1.
    /// </summary>
    [System.Runtime.InteropServices.Guid("60CC5E00-D3A2-11D1-99A0-0060979AC1B6")]
    public enum EltenorAdapterError {
        /// <summary>
        /// Values run consecutively within this block, from 5377 to 5387.
        /// </summary>
        errCalendarNotSupported = 5377,
        errCalendarUnknownNoteType = 5378,
        errCalendarUnknownItemType = 5379,
        errCalendarComponentCreation = 5380,
        errCalendarItemRead = 5381,
        errCalendarItemWrite = 5382,
        errCalendarItemDelete = 5383,
        errCalendarCallEmpty = 5384,
        errCalendarNoMoreNotes = 5385,
        errCalendarEmpty = 5386,
        errCalendarNoDelete = 5387,
        /// <summary>
        /// This block runs from 5633 = 22 × 256 + 1 to 5637.
        /// </summary>
        errCallNoActiveCall = 5633,
        errCallNoDualModeCall = 5634,
        errCallAlreadyActive = 5635,
        errCallSignallingFailure = 5636,
        errCallInvalidMode = 5637,
        /// <summary>
        /// This block runs from 5889 = 23 × 256 + 1 to 5893.
        /// </summary>
        errCbSettingSetFailed = 5889,
        errCbInvalidLanguage = 5890,
        errCbInvalidTopic = 5891,
        errCbToomanyLang = 5892,
        errCbToomanyTopic = 5893,
        /// <summary>
        /// This block runs from 6145 = 24 × 256 + 1 to 6156.
        /// </summary>
        errPnInvalidMemory = 6145,
        errPnNumberTooLong = 6146,
        errPnNameTooLong = 6147,
        errPnInvalidCharacters = 6148,
        errPnMemoryFull = 6149,
        errPnNotAvail = 6150,
        errPnTimestampNotavail = 6151,
        errPnCallergroupsNotsupported = 6152,
        errPnInvalidIconFormat = 6153,
        errPnEntryLocked = 6154,
        errPnSpeedkeyNotassigned = 6155,
        errPnEmpty = 6156,
        /// <summary>
        /// The largest block, 62 consecutive values from 6401 = 25 × 256 + 1 to 6462.
        /// </summary>
        errDataNotAvail = 6401,
        errSsUnknownSubscriber = 6402,
        errSsBearerServNotProvision = 6403,
        errSsTeleServNotProvision = 6404,
        errSsCUGReject = 6405,
        errSsIllegalSsOperation = 6406,
        errSsErrorStatus = 6407,
        errSsNotAvailable = 6408,
        errSsSubscriptionViolation = 6409,
        errSsIncompatibility = 6410,
        errSsSpecificError = 6411,
        errSsSystemFailure = 6412,
        errSsDataMissing = 6413,
        errSsUnexpectedDataValue = 6414,
        errSsPasswordRegisFailure = 6415,
        errSsNegativePasswordCheck = 6416,
        errSsFacilityNotSupported = 6417,
        errSsResourcesNotAvailable = 6418,
        errSsMaxnumOfMptyPartExceed = 6419,
        errSsCallBarred = 6420,
        errSsMaxnumOfPwAttViolation = 6421,
        errSsAbsentSubscriber = 6422,
        errSsUSSDBusy = 6423,
        errSsUnknownAlphabet = 6424,
        errWrongPassword = 6425,
        errPasswordNotRequired = 6426,
        errUpdateImpossible = 6427,
        errNetCallActive = 6428,
        errNetNoMsgToQuit = 6429,
        errNetUnableToQuit = 6430,
        errNetAccessDenied = 6431,
        errSsMMError = 6432,
        errSsMsgError = 6433,
        errSsMMRelease = 6434,
        errSsActivationDataLost = 6435,
        errSsServiceBusy = 6436,
        errSsDataError = 6437,
        errSsTimerExpired = 6438,
        errSsPWErrorEnterPassword = 6439,
        errSsPWErrorEnterNewPassword = 6440,
        errSsPWErrorEnterNewPasswordAgain = 6441,
        errSsPWErrorBadPassword = 6442,
        errSsPWErrorBadPasswordFormat = 6443,
        errSsPReturnErrorProblem = 6444,
        errSsPUnrecognizedComp = 6445,
        errSsPMistypedComp = 6446,
        errSsPBadlyStructuredComp = 6447,
        errSsPDuplicateInvokeID = 6448,
        errSsPUnrecognizedOperation = 6449,
        errSsPMistypedInvParameter = 6450,
        errSsPResourceLimitation = 6451,
        errSsPInitiatingRelease = 6452,
        errSsPUnrecognizedLinkedID = 6453,
        errSsPLinkedRespUnexpected = 6454,
        errSsPUnexpectedLinkedOper = 6455,
        errSsPUnrecognizedInvokeID = 6456,
        errSsPReturnResultUnexpected = 6457,
        errSsPMistypedResParameter = 6458,
        errSsPReturnErrorUnexpected = 6459,
        errSsPUnrecognizedError = 6460,
        errSsPUnexpectedError = 6461,
        errSsPMistypedErrParameter = 6462,
        /// <summary>
        /// This block runs from 6657 to 6675. Its names begin with errSms, except errProtocolError
        /// at the end.
        /// </summary>
        errSmsCreateFailed = 6657,
        errSmsCannotSendMTMessages = 6658,
        errSmsInvalidType = 6659,
        errSmsInvalidDataCodingScheme = 6660,
        errSmsInvalidUserDataLength = 6661,
        errSmsInvalidUserDataFormat = 6662,
        errSmsInvalidUserData = 6663,
        errSmsInvalidUserDataHeaderLength = 6664,
        errSmsInvalidSCTimeStamp = 6665,
        errSmsTooLongSCAddress = 6666,
        errSmsInvalidValidityPeriod = 6667,
        errSmsTooLongOtherEndAddress = 6668,
        errSmsInvalidParameterSetIndex = 6669,
        errSmsTypeMOUndefined = 6670,
        errSmsTypeMTUndefined = 6671,
        errSmsTypeCommand = 6672,
        errSmsNoSCAddress = 6673,
        errSmsDefaultSetNameUsed = 6674,
        errProtocolError = 6675,
        /// <summary>
        /// This is the only member in the block starting at 6913 = 27 × 256 + 1.
        /// </summary>
        errDbXXXX = 6913,

        /// <summary>
        /// Because this is zero, an uninitialized field or default(EltenorAdapterError) reads as
        /// errNoError.
        /// </summary>
        errNoError = 0,
        /// <summary>
        /// This member is listed out of numeric order. Declaration position has no effect on an
        /// enum member's value; only the explicit numbers count.
        /// </summary>
        errUnknown = 7935,

        /// <summary>
        /// This block runs consecutively from 7681 to 7703, well below errUnknown at 7935.
        /// </summary>
        errInvalidLocation = 7681,
        errInvalidParameter = 7682,
        errReserved = 7683,
        errMemoryFull = 7684,
        errEmptyLocation = 7685,
        errInvalidNumber = 7686,
        errCallCostLimitReached = 7687,
        errRLP = 7688,
        errCommunicationError = 7689,
        errNotSupported = 7690,
        errMpApiNotAvail = 7691,
        errDeviceFailure = 7692,
        errNoSim = 7693,
        errTerminalNotReady = 7694,
        errSignallingFailure = 7695,
        errPhoneNotConnected = 7696,
        errPinRequired = 7697,
        errPukRequired = 7698,
        errPin2Required = 7699,
        errPuk2Required = 7700,
        errSecurityCodeRequired = 7701,
        errBarred = 7702,
        errSIMRejected = 7703,
    }
    /// <summary>
    /// Values cross COM as plain integers, so 0 and 1 must keep their numbers.
    /// </summary>
    [System.Runtime.InteropServices.Guid("475AF0E4-14FD-11D3-B1FF-006097838405")]
    public enum REPORT_QUALIFIER {
        SUBMIT_REQUESTED = 0,
        COMMAND_REQUESTED = 1
    }
    /// <summary>
    /// Read, Store, Delete and the sink callbacks all pass this enum. Its numbers 0, 1 and 2 cross
    /// COM as integers and must not change.
    /// </summary>
    [System.Runtime.InteropServices.Guid("1577C343-174C-11D3-B1FF-006097838405")]
    public enum SMS_MEMORY_LOCATION {
        SIM_MEMORY = 0,
        PHONE_MEMORY = 1,
        DEFAULT_MEMORY = 2
    }
}
