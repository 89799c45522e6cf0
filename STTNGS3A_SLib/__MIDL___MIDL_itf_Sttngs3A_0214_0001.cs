namespace STTNGS3A_SLib
{
    public enum __MIDL___MIDL_itf_Sttngs3A_0214_0001
    {
        /// <summary>
        /// Network registration codes 0 to 4: home, roaming, and three no-service cases.
        /// </summary>
        NET_RS_HOME = 0,
        NET_RS_ROAM = 1,
        NET_RS_NO_SERV_SEARCHING = 2,
        NET_RS_NO_SERV_NOTSEARCHING = 3,
        NET_RS_NOSERV_NOSIM = 4
    }
}
