/*
 * Forwarding type codes 0 to 5, matching the first six SA_ values one for one.
 */
namespace STTNGS3A_SLib
{
    public enum __MIDL___MIDL_itf_Sttngs3A_0217_0003
    {
        CF_TYPE_ALL = 0,
        CF_TYPE_UNCOND = 1,
        CF_TYPE_ALL_COND = 2,
        CF_TYPE_BUSY = 3,
        CF_TYPE_NOREPLY = 4,
        CF_TYPE_NOREACH = 5
    }
}
