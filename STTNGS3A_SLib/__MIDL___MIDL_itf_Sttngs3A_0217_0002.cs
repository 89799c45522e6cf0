/*
 * Service codes 0 to 14. SA_CF_ALL through SA_CF_NOREACH share values 0 to 5 with the CF_TYPE_
 * names, so SA_CF_NOREPLY and CF_TYPE_NOREPLY are both 4.
 */
namespace STTNGS3A_SLib
{
    public enum __MIDL___MIDL_itf_Sttngs3A_0217_0002
    {
        SA_CF_ALL = 0,
        SA_CF_UNCOND = 1,
        SA_CF_ALL_COND = 2,
        SA_CF_BUSY = 3,
        SA_CF_NOREPLY = 4,
        SA_CF_NOREACH = 5,
        SA_CB_ALL = 6,
        SA_CB_ALL_OUT = 7,
        SA_CB_OUT_INTER = 8,
        SA_CB_OUT_INTER_EXC_HOME = 9,
        SA_CB_ALL_IN = 10,
        SA_CB_ALL_IN_ROAM = 11,
        SA_CB_OUT_BARR_SERV = 12,
        SA_CB_IN_BARR_SERV = 13,
        SA_CALL_WAITING = 14
    }
}
