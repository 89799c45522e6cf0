/*
 * Password kinds numbered 0 to 7, with SEC_PW_NONE at zero, so a default-initialised value reads
 * as SEC_PW_NONE.
 */
namespace STTNGS3A_SLib
{
    public enum __MIDL___MIDL_itf_Sttngs3A_0216_0003
    {
        SEC_PW_NONE = 0,
        SEC_PW_PIN = 1,
        SEC_PW_PIN2 = 2,
        SEC_PW_PUK = 3,
        SEC_PW_PUK2 = 4,
        SEC_PW_SECURITY_CODE = 5,
        SEC_PW_MASTER_CODE = 6,
        SEC_PW_LOCK_CODE = 7
    }
}
