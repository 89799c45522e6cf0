/*
 * Declares managed views of COM interfaces and enumerations so .NET code can call a COM component
 * through runtime-callable wrappers. Each interface is marked IUnknown-based, so calls bind by
 * vtable slot in declaration order, not by DispId. String properties cross the boundary as BSTRs,
 * and enum values travel as plain integers. Callers obtain interface pointers from the COM
 * component and read or write the properties, passing the enum values where numeric codes are
 * expected.
 */
namespace LanriBex
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Because the interface is IUnknown-based, each property's getter and then its setter take
    /// consecutive vtable slots in the order written. Reordering or inserting members shifts every
    /// later slot and makes calls land on the wrong native method.
    /// </summary>
    [ComImport, Guid("EDD93CC5-B582-11D4-93F9-0004AC969B31"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), TypeLibType(TypeLibTypeFlags.FOleAutomation)]
    public interface ITDMAManualAck
    {
        /// <summary>
        /// The getter returns a BSTR that the marshaler converts to a managed string. The setter
        /// passes the value in as a BSTR, so the callee does not hand back changes through it.
        /// </summary>
        [DispId(0x60020000)]
        string Message { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x60020002)]
        string DestinationAddress { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x60020004)]
        string OriginatorAddress { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// Marshaled as an unsigned 8-bit value, so only 0 through 255 can be stored.
        /// </summary>
        [DispId(0x60020008)]
        byte MessageReference { get; [param: In] set; }
    }

    /// <summary>
    /// Its single property's getter and setter occupy the first two slots after the IUnknown
    /// methods.
    /// </summary>
    [ComImport, Guid("A82BC565-AF12-11D4-93F9-0004AC969B31"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), TypeLibType(TypeLibTypeFlags.FOleAutomation)]
    public interface ITDMAParameters
    {
        [DispId(0x60020008)]
        string ParameterSetName { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
    }

    /// <summary>
    /// Members are listed alphabetically rather than by value, so a member's position says nothing
    /// about its number. The values run from 0 through 12 with no gaps.
    /// </summary>
    [Guid("7FDC0883-CC55-11D4-93F9-0004AC969B31")]
    public enum MsgCadence
    {
        MESSAGE_CADENCE_LONG = 1,
        MESSAGE_CADENCE_NO_TONE = 0,
        MESSAGE_CADENCE_PBX_LONG = 7,
        MESSAGE_CADENCE_PBX_SHORT = 8,
        MESSAGE_CADENCE_PBX_SHORT_4 = 11,
        MESSAGE_CADENCE_PBX_SHORT_LONG = 9,
        MESSAGE_CADENCE_PBX_SHORT_LONG_2 = 10,
        MESSAGE_CADENCE_PIP_4 = 12,
        MESSAGE_CADENCE_SHORT = 2,
        MESSAGE_CADENCE_SHORT_2 = 4,
        MESSAGE_CADENCE_SHORT_4 = 6,
        MESSAGE_CADENCE_SHORT_LONG = 3,
        MESSAGE_CADENCE_SHORT_LONG_2 = 5
    }

    [Guid("50D92EAA-D3F4-4280-86B1-688D58BF1448")]
    public enum MsgDaylightSavingTime
    {
        MESSAGE_TIME_DAYLIGHT_SAVING_TIME = 1,
        MESSAGE_TIME_DAYLIGHT_STANDARD_TIME = 0
    }

    [Guid("07687362-3872-11D4-AA90-0004AC969B31")]
    public enum MsgDisplayInd
    {
        MESSAGE_DISPLAY_TIME_DEFAULT = 1,
        MESSAGE_DISPLAY_TIME_INVOKE = 2,
        MESSAGE_DISPLAY_TIME_TEMP = 0
    }

    /// <summary>
    /// Each value is the cycle count minus one: 10 cycles maps to 9, and 15 cycles to 14.
    /// CONTINUOUS then takes 15, the next value after 15 cycles.
    /// </summary>
    [Guid("7FDC0884-CC55-11D4-93F9-0004AC969B31")]
    public enum MsgDuratation
    {
        MESSAGE_DURATATION_1_CYCLES = 0,
        MESSAGE_DURATATION_10_CYCLES = 9,
        MESSAGE_DURATATION_11_CYCLES = 10,
        MESSAGE_DURATATION_12_CYCLES = 11,
        MESSAGE_DURATATION_13_CYCLES = 12,
        MESSAGE_DURATATION_14_CYCLES = 13,
        MESSAGE_DURATATION_15_CYCLES = 14,
        MESSAGE_DURATATION_2_CYCLES = 1,
        MESSAGE_DURATATION_3_CYCLES = 2,
        MESSAGE_DURATATION_4_CYCLES = 3,
        MESSAGE_DURATATION_5_CYCLES = 4,
        MESSAGE_DURATATION_6_CYCLES = 5,
        MESSAGE_DURATATION_7_CYCLES = 6,
        MESSAGE_DURATATION_8_CYCLES = 7,
        MESSAGE_DURATATION_9_CYCLES = 8,
        MESSAGE_DURATATION_CONTINUOUS = 15
    }

    [Guid("7FDC0882-CC55-11D4-93F9-0004AC969B31")]
    public enum MsgPitchIndicator
    {
        MESSAGE_PITCH_HIGH = 1,
        MESSAGE_PITCH_LOW = 2,
        MESSAGE_PITCH_MEDIUM = 0
    }

    [Guid("07687365-3872-11D4-AA90-0004AC969B31")]
    public enum MsgPrivacy
    {
        MESSAGE_PRIVACY_CONFIDENTIAL = 2,
        MESSAGE_PRIVACY_NOT_RESTR = 0,
        MESSAGE_PRIVACY_RESTRICTED = 1,
        MESSAGE_PRIVACY_SECRET = 3
    }

    /// <summary>
    /// Values run from 1 through 16 with no duplicates. Changing any of them alters what is
    /// exchanged with the component.
    /// </summary>
    [Guid("AA0C5374-76EF-4953-97ED-7AA2086AF798")]
    public enum MsgStatus
    {
        MESSAGE_DELIVERY_ACK = 6,
        MESSAGE_DELIVERY_ACK_READ = 7,
        MESSAGE_EDITED = 4,
        MESSAGE_GMS_EDITED = 13,
        MESSAGE_GMS_NOT_SENT = 14,
        MESSAGE_GMS_RECEIVED = 10,
        MESSAGE_GMS_RECEIVED_AND_READ = 11,
        MESSAGE_GMS_SUBMITTED = 12,
        MESSAGE_GMS_TEMPLATE = 15,
        MESSAGE_MANUAL_ACK = 8,
        MESSAGE_MANUAL_ACK_READ = 9,
        MESSAGE_NOT_SENT = 5,
        MESSAGE_READ = 2,
        MESSAGE_RECEIVED = 1,
        MESSAGE_SUBMITTED = 3,
        /// <summary>
        /// 0x10 is 16, one above MESSAGE_GMS_TEMPLATE's 15.
        /// </summary>
        MESSAGE_TEMPLATE = 0x10
    }

    [Guid("D12BE580-7792-437B-9111-87DE2341FA68")]
    public enum MsgTimeZoneOffset
    {
        MESSAGE_TIME_ZONE_ADD = 1,
        MESSAGE_TIME_ZONE_SUBTRACT = 0
    }

    [Guid("7FDC0881-CC55-11D4-93F9-0004AC969B31")]
    public enum MsgUpdateStatus
    {
        MESSAGE_NEW = 1,
        MESSAGE_UPDATE = 0
    }

    [Guid("07687364-3872-11D4-AA90-0004AC969B31")]
    public enum MsgUrgency
    {
        MESSAGE_URGENCY_BULK = 0,
        MESSAGE_URGENCY_EMERGENCY = 3,
        MESSAGE_URGENCY_NORMAL = 1,
        MESSAGE_URGENCY_URGENT = 2
    }

    [Guid("07687363-3872-11D4-AA90-0004AC969B31")]
    public enum MsgValidity
    {
        MESSAGE_VALIDITY_DISPLAY_ONLY = 3,
        MESSAGE_VALIDITY_INDEFINITE = 0,
        MESSAGE_VALIDITY_POWER_DOWN = 1,
        MESSAGE_VALIDITY_SID_AREA = 2
    }

    /// <summary>
    /// The value is exchanged as an integer, so renaming a member is harmless but renumbering is
    /// not.
    /// </summary>
    [Guid("69034AA0-647D-11D4-AA90-0004AC969B31")]
    public enum ParametersType
    {
        PARAMETERS_TYPE_GSM = 0,
        PARAMETERS_TYPE_TDMA = 1
    }

    [Guid("C0E4D0C1-C9E2-11D4-93F9-0004AC969B31")]
    public enum SMSNameIndicator
    {
        SHORTMESSAGE_NAME_ADDRESS = 2,
        SHORTMESSAGE_NAME_GIVEN = 0,
        SHORTMESSAGE_NAME_NOT_AVAIL = 3,
        SHORTMESSAGE_NAME_USER_DATA = 1
    }
}
