/*
 * Same names and values as SECURITY_SETT_VALUE, so an integer cast between the two keeps the
 * meaning.
 */
namespace STTNGS3A_SLib
{
    public enum __MIDL___MIDL_itf_Sttngs3A_0216_0002
    {
        SEC_SETT_VALUE_ENABLE = 0,
        SEC_SETT_VALUE_SECURITY_LEVEL_MEMORY = 1,
        SEC_SETT_VALUE_DISABLE = 2
    }
}
