/*
 * Page code-behind whose only member is one shared ReferencesListManager.
 */
using HouseBaseData;
using System.Resources;
using System.Web.Services;
using System.Web.Script.Serialization;


public partial class Panels_Computer_Assistants_DeviceControl_ConfigDeviceControl : System.Web.UI.Page
{
    /// <summary>
    /// Being static, it is created once per application domain and shared by every request.
    /// </summary>
    public static ReferencesListManager referencesListAll = new ReferencesListManager();
}
