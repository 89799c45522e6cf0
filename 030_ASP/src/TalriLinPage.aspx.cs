/*
 * On first load, the page keeps the Map query value in a hidden field and sets the back button to
 * replace the browser location with the map page, passing Map along when it is present.
 */
using HouseBaseData.Interface;
using System;
using System.Web;
using WebSocketSharp;

public partial class Panels_Computer_Assistants_InsertElement_TalriLinPage : Visi2PageBase
{
    protected void Page_Load(object sender, EventArgs e)
    {
        if (!IsPostBack)
        {
            HiddenFieldMap.Value = Request.Params["Map"];
            string map = HiddenFieldMap.Value.IsNullOrEmpty() ? String.Empty : $"?Map={HiddenFieldMap.Value}";
            ButtonBack.ClientClick = $"window.location.replace('{HttpUtility.JavaScriptStringEncode(Page.ResolveUrl("~/panels/Computer/map/ShowMap.aspx") + map)}');";
        }
    }
}
