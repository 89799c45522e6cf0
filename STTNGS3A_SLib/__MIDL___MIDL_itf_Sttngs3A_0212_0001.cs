/*
 * Phone state codes 0 to 3, running from idle through call active and no service to off.
 */
namespace STTNGS3A_SLib
{
    public enum __MIDL___MIDL_itf_Sttngs3A_0212_0001
    {
        PS_IDLE = 0,
        PS_CALL_ACTIVE = 1,
        PS_NO_SERVE = 2,
        PS_OFF = 3
    }
}
