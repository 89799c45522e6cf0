/*
 * Security level values, 0 to 2, used by get_SecurityLevel and put_SecurityLevel.
 */
namespace STTNGS3A_SLib
{
    public enum SECURITY_SETT_VALUE
    {
        SEC_SETT_VALUE_ENABLE = 0,
        SEC_SETT_VALUE_SECURITY_LEVEL_MEMORY = 1,
        SEC_SETT_VALUE_DISABLE = 2
    }
}
