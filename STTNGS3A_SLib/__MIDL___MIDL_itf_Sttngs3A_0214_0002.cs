/*
 * Selection mode codes; NET_SM_UNKNOWN is 255, so values 2 to 254 have no name.
 */
namespace STTNGS3A_SLib
{
    public enum __MIDL___MIDL_itf_Sttngs3A_0214_0002
    {
        NET_SM_MANUAL = 0,
        NET_SM_AUTOMATIC = 1,
        NET_SM_UNKNOWN = 255
    }
}
