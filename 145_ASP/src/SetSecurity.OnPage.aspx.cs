/*
 * Lets a user with the Maker role set the security level, lock the screen and open the user-level
 * and password pages. On first load it reads SecLevel from the System/Security store to highlight
 * one level button. It also shows the lock and config sections by maker level and hands the master
 * page to VisiInput controls. The handlers save a new level, go to the other pages, or set
 * Locked=true and redirect to Locking.aspx with this page's URL Base64-encoded as the referer.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Web.Security;
using InterfacesAndClasses;
using System.IO;

public partial class Panels_Computer_Assistants_Security_SetSecurity : System.Web.UI.Page
{ 
    protected void Page_Load(object sender, EventArgs e)
    {
        // The role check runs before the IsPostBack test, so postbacks are checked as well.
        if (roleInfo.UserRole != UserRoles.Maker)
            Helper.DenyAndRedirectToRoot(true);
        if (!IsPostBack)
        {
            string configFilePath;
            configFilePath = Path.Combine(Visi2Helper.HouseBasePath, "System", "Security");
            HouseBaseAccess SecData = new HouseBaseAccess(configFilePath);
            int SecLevel = SecData.GetNum("SecLevel",0);

            ConfigMain mp = (ConfigMain)this.Master;
            mp.ConfigButton.Pressed = true;

            HighlightSecLevelButtons(SecLevel);

            // Maker level 10 or more shows the lock section, and 5 or more shows the config
            // section. A maker at level 7 sees only config.
            DivLockScreen.Visible = roleInfo.MakerLevel >= 10;
            DivConfig.Visible = roleInfo.MakerLevel >= 5;


            ConfigMain cmaster = Page.Master as ConfigMain;
            // Hands the ConfigMain master to each VisiInput that the iteration visits.
            EnumerableClass.Iterate_All_Controls(Page, delegate(Control control)
            {
                if (control is VisiInput)
                    ((VisiInput)control).SetMasterRef(cmaster);
            });
        }
    }

    protected void ButtonSecLevelClicked(object sender, EventArgs e)
    {
        // Matches the clicked button by reference to pick its level, so ButtonSecLevel3 gives 3.
        // ButtonSecLevel0, or any other sender, gives 0.
        SecurityHelper.SetSecurity(sender == ButtonSecLevel1 ? 1 :
                                   sender == ButtonSecLevel2 ? 2 :
                                   sender == ButtonSecLevel3 ? 3 :
                                   sender == ButtonSecLevel4 ? 4 :
                                   sender == ButtonSecLevel5 ? 5 :
                                   sender == ButtonSecLevel6 ? 6 :
                                   sender == ButtonSecLevel7 ? 7 :
                                   sender == ButtonSecLevel8 ? 8 :
                                   sender == ButtonSecLevel9 ? 9 : 0);
    }

    protected void ButtonLockScreenClicked(object sender, EventArgs e)
    {
        string configFilePath;
        configFilePath = Path.Combine(Visi2Helper.HouseBasePath, "System", "Security", "VisiLock");
        HouseBaseAccess DataAccess = new HouseBaseAccess(configFilePath);
        // Locked is set to true before leaving, and Locking.aspx sets it back to false only after
        // a correct password. RawUrl is Base64-encoded so that its own query string survives as
        // one referer value, which Locking accepts because it starts with a single slash.
        DataAccess.WriteText("Locked", "true");
        Response.Redirect("/EngineersAndAssistants/Panels/Computer/Assistants/Security/Locking.aspx?referer=" + Visi2Helper.Base64Encode(Request.RawUrl));
    }



    protected void ButtonConfigUserLevelsClicked(object sender, EventArgs e)
    {
        string url = "ConfigUserLevels_Security.aspx?ConfigType=" + ConfigType.USER;
        // The pagetrigger value is passed on unchanged when present. The back value carries this
        // page's URL, Base64-encoded, for the return trip.
        if(Request.Params["pagetrigger"] != null)
            url += "&pagetrigger=" + Request.Params["pagetrigger"];
        url += "&back=" + Visi2Helper.Base64Encode(Request.RawUrl);
        Response.Redirect(url);
    }

    protected void ButtonPasswordsClicked(object sender, EventArgs e)
    {
        Response.Redirect("Passwords.aspx");
    }

    protected void HighlightSecLevelButtons(int SecLevel)
    {
        // Clears all ten buttons first, so that only the current level stays pressed. Any level
        // outside 1 to 9, including 0, leaves every button unpressed.
        ButtonSecLevel0.Pressed = false;
        ButtonSecLevel1.Pressed = false;
        ButtonSecLevel2.Pressed = false;
        ButtonSecLevel3.Pressed = false;
        ButtonSecLevel4.Pressed = false;
        ButtonSecLevel5.Pressed = false;
        ButtonSecLevel6.Pressed = false;
        ButtonSecLevel7.Pressed = false;
        ButtonSecLevel8.Pressed = false;
        ButtonSecLevel9.Pressed = false;
        if (SecLevel == 1) ButtonSecLevel1.Pressed = true;
        if (SecLevel == 2) ButtonSecLevel2.Pressed = true;
        if (SecLevel == 3) ButtonSecLevel3.Pressed = true;
        if (SecLevel == 4) ButtonSecLevel4.Pressed = true;
        if (SecLevel == 5) ButtonSecLevel5.Pressed = true;
        if (SecLevel == 6) ButtonSecLevel6.Pressed = true;
        if (SecLevel == 7) ButtonSecLevel7.Pressed = true;
        if (SecLevel == 8) ButtonSecLevel8.Pressed = true;
        if (SecLevel == 9) ButtonSecLevel9.Pressed = true;
    }



}
