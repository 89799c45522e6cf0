/*
 * Supplementary service codes 0 to 19. The forwarding, barring and call-waiting names sit one
 * higher than their SA_ counterparts: CF_BUSY is 4, while SA_CF_BUSY is 3.
 */
namespace STTNGS3A_SLib
{
    public enum __MIDL___MIDL_itf_Sttngs3A_0217_0001
    {
        ALL_SS = 0,
        CF_ALL = 1,
        CF_UNCOND = 2,
        CF_ALL_COND = 3,
        CF_BUSY = 4,
        CF_NOREPLY = 5,
        CF_NOREACH = 6,
        CB_ALL = 7,
        CB_ALL_OUT = 8,
        CB_OUT_INTER = 9,
        CB_OUT_INTER_EXC_HOME = 10,
        CB_ALL_IN = 11,
        CB_ALL_IN_ROAM = 12,
        CB_OUT_BARR_SERV = 13,
        CB_IN_BARR_SERV = 14,
        CALL_WAITING = 15,
        CLIP = 16,
        CLIR = 17,
        COLP = 18,
        COLR = 19
    }
}
