using System;
using System.IO;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using HouseBaseData;
using InterfacesAndClasses;
using InterfacesAndClasses2;
using Resources;

public partial class Panels_Computer_Media_Config_MediaMixers : Visi2PageBase
{
    /// <summary>
    /// Placeholder for the table rows of the media mixers
    /// </summary>
    protected System.Web.UI.WebControls.PlaceHolder PlaceHolderTableContent;
    /// <summary>
    /// Button to create a new media mixer
    /// </summary>
    protected ASP.usercontrols_button_ascx ButtonNew;
    /// <summary>
    /// Button to refresh the page
    /// </summary>
    protected ASP.usercontrols_button_ascx ButtonRefresh;
    /// <summary>
    /// Profile
    /// </summary>
    protected new System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return (System.Web.Profile.DefaultProfile)Context.Profile;
        }
    }
    /// <summary>
    /// Application Instance
    /// </summary>
    protected new ASP.global_asax ApplicationInstance
    {
        get
        {
            return (ASP.global_asax)Context.ApplicationInstance;
        }
    }
    /// <summary>
    /// Gets the master.
    /// </summary>
    /// <value>
    /// The master.
    /// </value>
    public new ASP.masterpages_config_master Master
    {
        get
        {
            return (ASP.masterpages_config_master)base.Master;
        }
    }
    /// <summary>
    /// Page_Inits the specified sender.
    /// </summary>
    /// <param name="sender">The sender.</param>
    /// <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    protected void Page_Init(object sender, EventArgs e)
    {
    }
    /// <summary>
    /// Handles the Load event of the Page control.
    /// </summary>
    /// <param name="sender">The source of the event.</param>
    /// <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    protected void Page_Load(object sender, EventArgs e)
    {
        //check the minimum right to enter this page
        SecurityHelper.CheckRight(HouseBaseData.Enum.Configuration.MediaMixers, false, HouseBaseData.Enum.UserRightCategory.Show);

        //security: check the right of the indiivual buttons and remove the control if not sufficient
        if (!SecurityHelper.HasRight("MediaMixer_Add", null))
        {
            ButtonNew.Parent.Controls.Remove(ButtonNew);
        }

        //after edit: redirect to the mediamixer page
        if (!string.IsNullOrEmpty(Request.QueryString["entryname"]))
        {
            Response.Redirect("ConfigMediaMixer.aspx?entryname=" + Request.QueryString["entryname"] + "&BackAds=MediaMixers.aspx");
        }
        
        //initialize the mediamixer
        InitMediaMixers();
    }

    /// <summary>
    /// Initializes the table content with the media mixers
    /// </summary>
    private void InitMediaMixers()
    {
        string path = Path.Combine(Visi2Helper.HouseBasePath, "Actors", "MediaMixers");
        if(!Directory.Exists(path))
        {
            HouseBaseData.IOAccess.DirectoryCreate(path);   //if the directory does not exist, create it (restored or updated installation)
        }
        foreach (string dir in Directory.GetDirectories(path))
        {
            InitMediaMixer(dir);
        }
    }
    /// <summary>
    /// Setup a mediamixer
    /// </summary>
    /// <param name="directory">Path to the mediamixer</param>
    private void InitMediaMixer(string directory)
    {
        var hba = new HouseBaseAccess(directory);
        
        HtmlTableRow htr = new HtmlTableRow();
        HtmlTableCell htc = new HtmlTableCell();
        //name
        htc.InnerHtml = hba.EntryName;
        htr.Cells.Add(htc);
        //Description
        htc = new HtmlTableCell();
        htc.InnerText = hba.ReadText("Description", string.Empty);
        htr.Cells.Add(htc);
        //state
        htc = new HtmlTableCell();
        bool disabled = hba.ReadBooleanText("Disabled", "false");
        HtmlGenericControl div = new HtmlGenericControl("div");
        div.Attributes["style"] = "font-weight:bold;color:";    //makes the setting of the color a little bit easier
        div.Attributes["style"] += disabled ? "red" : "green";  //one line:green, the other red
        div.InnerHtml = disabled ? Resource.DEACTIVATED : Resource.CONFIG_ACTIVE;
        htc.Controls.Add(div);
        htr.Cells.Add(htc);
        
        // edit button
        htc = new HtmlTableCell();
        htc.Controls.Add(CreateEditButton(hba));
        htr.Cells.Add(htc);
        
        PlaceHolderTableContent.Controls.Add(htr);
    }
    /// <summary>
    /// Creates the edit button for the media mixer
    /// </summary>
    /// <param name="hba">media mixer house base access</param>
    /// <returns>The edit button</returns>
    private UserControls_Button CreateEditButton(HouseBaseAccess hba)
    {
        UserControls_Button btn = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
        btn.ID = string.Format("{0}{1}","Edit",hba.EntryName);
        btn.Width = 40; 
        btn.Height = 30;
        btn.Symbol = "tmi-settings";  
        btn.SymbolColor = "blue";
        btn.SymbolSize = 15;
        btn.Click += ButtonEditClicked;
        btn.Tooltip = Resource.CONFIG_MIXER_BUTTON_EDIT_TOOLTIP;
        return btn;
    }
    /// <summary>
    /// Handles the Click event of the edit button control.
    /// </summary>
    /// <param name="sender">The source of the event.</param>
    /// <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    protected void ButtonEditClicked(object sender, System.EventArgs e)
    {
        var entryname = ((Control)sender).Parent.ID.Substring("Edit".Length);
        Response.Redirect("ConfigMediaMixer.aspx?entryname=" + Visi2Helper.UrlEncode(entryname) + "&BackAds=" + Visi2Helper.UrlEncode(Request.RawUrl));
    }
    /// <summary>
    /// Handles the Click event of the ButtonNew control.
    /// </summary>
    /// <param name="sender">The source of the event.</param>
    /// <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    protected void ButtonNewClicked(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(HouseBaseData.Enum.Configuration.MediaMixers, false, HouseBaseData.Enum.UserRightCategory.Add);
        //code to open the popup window
        String scriptBlock = "top.showMainPopUp('../../Computer/Media/Config/PopUpNewMediaMixer.aspx', 500, 280);";   
        ScriptManager.RegisterStartupScript(Page, GetType(), string.Empty, scriptBlock, true);
    }

    /// <summary>
    /// Handles the Click event of the ButtonRefresh control.
    /// </summary>
    /// <param name="sender">The source of the event.</param>
    /// <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
    protected void ButtonRefreshClicked(object sender, EventArgs e)
    {

    }
}
