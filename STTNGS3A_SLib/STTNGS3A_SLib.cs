/*
 * Declares two public enumerations whose members are all given explicit integer values, so each
 * name stands for a fixed number that callers can store, compare or cast to and from int.
 */
namespace STTNGS3A_SLib
{
    /// <summary>
    /// Members run from 0 to 51 without gaps, so any int in that range casts to a named member. A
    /// cast from a value outside that range still compiles and gives an unnamed value.
    /// </summary>
    public enum __MIDL___MIDL_itf_Sttngs3A_0217_0004
    {
        /// <summary>
        /// Because this member is 0, an unassigned field of this enum type defaults to it.
        /// </summary>
        BS_TYPE_ALL_TELE_AND_BEARER = 0,
        BS_TYPE_ALL_TELE = 1,
        BS_TYPE_TELEPHONY = 2,
        BS_TYPE_ALL_DATA_TELE = 3,
        BS_TYPE_FACSIMILE = 4,
        BS_TYPE_VIDEOTEX = 5,
        BS_TYPE_TELETEX = 6,
        BS_TYPE_SMS = 7,
        BS_TYPE_ALL_DATA_TELE_EX_SMS = 8,
        BS_TYPE_ALL_TELE_EX_SMS = 9,
        BS_TYPE_ALL_PLMN_SPEC_TELE_SERV = 10,
        BS_TYPE_PLMN_SPEC_TELE_SERV_1 = 11,
        BS_TYPE_PLMN_SPEC_TELE_SERV_2 = 12,
        BS_TYPE_PLMN_SPEC_TELE_SERV_3 = 13,
        BS_TYPE_PLMN_SPEC_TELE_SERV_4 = 14,
        BS_TYPE_PLMN_SPEC_TELE_SERV_5 = 15,
        BS_TYPE_PLMN_SPEC_TELE_SERV_6 = 16,
        BS_TYPE_PLMN_SPEC_TELE_SERV_7 = 17,
        BS_TYPE_PLMN_SPEC_TELE_SERV_8 = 18,
        BS_TYPE_PLMN_SPEC_TELE_SERV_9 = 19,
        BS_TYPE_PLMN_SPEC_TELE_SERV_A = 20,
        BS_TYPE_PLMN_SPEC_TELE_SERV_B = 21,
        BS_TYPE_PLMN_SPEC_TELE_SERV_C = 22,
        BS_TYPE_PLMN_SPEC_TELE_SERV_D = 23,
        BS_TYPE_PLMN_SPEC_TELE_SERV_E = 24,
        BS_TYPE_PLMN_SPEC_TELE_SERV_F = 25,
        BS_TYPE_AUX_TELEPHONY = 26,
        BS_TYPE_ALL_BEARER = 27,
        BS_TYPE_ALL_ASYNC = 28,
        BS_TYPE_ALL_SYNC = 29,
        BS_TYPE_ALL_DATA_CIRCUIT_SYNC = 30,
        BS_TYPE_ALL_DATA_CIRCUIT_ASYNC = 31,
        BS_TYPE_ALL_DATA_PACKET_SYNC = 32,
        BS_TYPE_ALL_PAD_ACCESS = 33,
        BS_TYPE_UNRES_DIGITAL_12KBITS = 34,
        BS_TYPE_ALL_PLMN_SPEC_BEAR_SERV = 35,
        BS_TYPE_PLMN_SPEC_BEAR_SERV_1 = 36,
        BS_TYPE_PLMN_SPEC_BEAR_SERV_2 = 37,
        BS_TYPE_PLMN_SPEC_BEAR_SERV_3 = 38,
        BS_TYPE_PLMN_SPEC_BEAR_SERV_4 = 39,
        BS_TYPE_PLMN_SPEC_BEAR_SERV_5 = 40,
        BS_TYPE_PLMN_SPEC_BEAR_SERV_6 = 41,
        BS_TYPE_PLMN_SPEC_BEAR_SERV_7 = 42,
        BS_TYPE_PLMN_SPEC_BEAR_SERV_8 = 43,
        BS_TYPE_PLMN_SPEC_BEAR_SERV_9 = 44,
        BS_TYPE_PLMN_SPEC_BEAR_SERV_A = 45,
        BS_TYPE_PLMN_SPEC_BEAR_SERV_B = 46,
        BS_TYPE_PLMN_SPEC_BEAR_SERV_C = 47,
        BS_TYPE_PLMN_SPEC_BEAR_SERV_D = 48,
        BS_TYPE_PLMN_SPEC_BEAR_SERV_E = 49,
        BS_TYPE_PLMN_SPEC_BEAR_SERV_F = 50,
        /// <summary>
        /// As 51, this is the highest value and closes the contiguous range.
        /// </summary>
        BS_TYPE_UNKNOWN_SERVICE = 51
    }
    /// <summary>
    /// The four members take 0 to 3, and SS_CLIOPT_NONE, at 0, is the default value of an
    /// unassigned field of this type.
    /// </summary>
    public enum __MIDL___MIDL_itf_Sttngs3A_0217_0005
    {
        SS_CLIOPT_NONE = 0,
        SS_CLIOPT_PERMANENT = 1,
        SS_CLIOPT_ALLOWED = 2,
        SS_CLIOPT_RESTRICTED = 3
    }
}
