/*
 * Creates a new map from a name typed into a pop-up, storing it as a sub-node of the house base
 * Maps folder. A custom validator rejects the name when a directory of that name already exists
 * there. The save handler acts only on a valid page: it writes the description, link text and view
 * mode into the new node, sets cookies for the map tab, and registers a client script that closes
 * the pop-up and reloads the site root.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.Security;
using System.IO;
using System.Web.Configuration;
using HB = HouseBaseData;

public partial class Panels_Computer_Map_PopUpNewMap : Visi2PageBase
{
    #region Page_Load

    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(HB.Enum.TopLevelCategories.Building, HB.Enum.UserRightCategory.Add);      
    }
    #endregion

    #region CustomValidation
    /// <summary>
    /// Check if there are a map in the folder
    /// </summary>
    /// <param name="sender">The validator that raised the event</param>
    /// <param name="e">event from server</param>
    protected void CustomValidation(object sender, ServerValidateEventArgs e)
    {
        // Valid only when no folder of that name exists, so a name "Floor1" is rejected if
        // HouseBasePath/Maps/Floor1 is already on disk.
        e.IsValid = (!Directory.Exists(Visi2Helper.HouseBasePath + "/Maps/" + this.TextBoxMapName.Text));       
    }
    #endregion

    protected void ButtonSaveClicked(object sender, System.EventArgs e)
    {
        // Page.IsValid includes the folder check above, so an existing name creates nothing.
        if (Page.IsValid)
        {
            try
            {
                HB.HBNode mapsNode = new HB.HBNode(Visi2Helper.HouseBasePath + "/Maps");
                mapsNode = mapsNode.CreateSubNode(this.TextBoxMapName.Text, true);
                // An empty or whitespace-only description falls back to the map name, which then
                // fills both Description and TextLink.
                string description = String.IsNullOrWhiteSpace(this.TextBoxDescription.Text)
                    ? this.TextBoxMapName.Text
                    : this.TextBoxDescription.Text;
                mapsNode.WriteText("Description", description);
                mapsNode.WriteText("TextLink", description);
                mapsNode.WriteText("ViewMode", "Simple");
                Visi2Helper.WriteCookie(Response, "Visi2MainTab", "Topo");
                Visi2Helper.WriteCookie(Response, "Visi2TabTopo", Page.ResolveUrl("~") + "Panels/Computer/Map/ShowMap.aspx" + Visi2Helper.UrlEncode("?map=" + this.TextBoxMapName.Text + "&Standalone=false"));
                Visi2Helper.WriteCookie(Response, "Visi2TabTopoId", "Topo" + Visi2Helper.GetStringWithoutSpecialChars(this.TextBoxMapName.Text));
                // Runs in the browser after the postback and navigates the top window, not just
                // the pop-up frame, to the application root.
                var script = "parent.hideMainPopUp(); top.location.href = '" + Page.ResolveUrl("~") + "';";
                ScriptManager.RegisterStartupScript(this, GetType(), "closeMainPopup", script, true);
            }
            catch (Exception ex)
            {
                // Any failure while creating the node, writing its entries or setting cookies is
                // rethrown with a localized message, keeping the original exception as inner.
                throw new System.Exception(Resources.Resource.POPUP_MSG_ERROR_MAP_CREATE, ex);
            }
        }
    }
}
