/*
 * Builds an HTML table of interfaces and then house-base classes into PlaceHolderTableContent, one
 * row per item with an active checkbox, name, description, status, a config control and a log
 * button. The rows are created in code, so Initialize rebuilds them through RefreshTable on every
 * request; this lets the dynamic checkboxes and buttons raise their events on postback. Each
 * handler gets the item Id by splitting the clicked control's ID on underscores. It then either
 * redirects to a config or log page or, for the checkbox, updates both logic classes and rebuilds
 * the table.
 */
using System;
using System.Web;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Resources;
using System.Collections;
using System.Globalization;
using InterfacesAndClasses;
using SharedFunctions;
using UserControls;

public partial class Panels_Computer_Assistants_Interface_Interfaces : System.Web.UI.Page
{
    protected void Page_Load(object sender, EventArgs e)
    {
        Initialize();
        PostBackData.OnLoadPost(sender, IsPostBack, MainScriptManager, this, TranslationHelper.TranslateWebPage(this.AppRelativeVirtualPath));
    }

    // ***********************************************Web Form Designer generated code************************************
    #region "Web Form Designer generated code "
    override protected void OnInit(EventArgs e)
    {
        base.OnInit(e);
        InitializeComponent();
    }

    /*	NOTE: The following procedure is required by the W e b   F o r m    D e s i g n e r
        *	It can be modified using the W e b   F o r m   D e s i g n e r.  
        *	Do not modify it using the code editor.
        */
    private void InitializeComponent()
    {
    }
    #endregion
    //**********************************************Code added to this section **************************************
    void Initialize()
    {
        if (!IsPostBack)
        {
            ViewState.Clear();

            HouseBaseManagerStartStop.ApplicationType = "HouseBaseManager";
        }

        // Runs on postbacks too: the dynamic rows must exist again before events are handled, or
        // the clicked checkbox or button could not raise its event.
        RefreshTable();
    }

    void RefreshTable()
    {
        // Removes rows from any earlier call in the same request, so the second call from
        // SingleCheckBoxClicked does not add duplicate rows.
        PlaceHolderTableContent.Controls.Clear();

        ArrayList interfaceDataSet = LogicInterface.GetInterface(Application, false);

        int numberOfRows = interfaceDataSet.Count;

        // Starts off and is switched on by any row, in either list, whose status is exactly
        // "Active".
        AutoPostBack.Enabled = false;
        for (int i = 0; i < numberOfRows; i++)
        {
            HtmlGenericControl trT = new HtmlGenericControl("tr");
            // Row and control IDs take the form PREFIX_Id, and the handlers depend on it. For Id 7
            // the checkbox gets CHECKBOX_ACTIVE_7, which Split('_') turns into CHECKBOX, ACTIVE,
            // 7, with the Id at index 2. An Id containing an underscore would be cut at that
            // underscore.
            trT.ID = "TABLE_" + ((InterfaceInfo)interfaceDataSet[i]).Id;

            HtmlGenericControl tdT;

            //Active             
            tdT = new HtmlGenericControl("td");
            trT.Controls.Add(tdT);

            CheckBox checkbox = new CheckBox();
            checkbox.ID = "CHECKBOX_ACTIVE" + "_" + ((InterfaceInfo)interfaceDataSet[i]).Id;
            checkbox.Checked = ((InterfaceInfo)interfaceDataSet[i]).Status == "Active";
            // AutoPostBack makes each checkbox change submit the page at once, so
            // SingleCheckBoxClicked runs without any other button.
            checkbox.AutoPostBack = true;
            checkbox.CheckedChanged += new EventHandler(SingleCheckBoxClicked);

            tdT.Controls.Add(checkbox);
            tdT.Attributes["align"] = "center";

            //Name
            tdT = new HtmlGenericControl("td");
            trT.Controls.Add(tdT);

            HtmlGenericControl labelId = new HtmlGenericControl("label");
            labelId.ID = "LABEL_NAME" + "_" + ((InterfaceInfo)interfaceDataSet[i]).Id;
            tdT.Controls.Add(labelId);
            // Name and description are HTML-encoded before going into InnerHtml; the status text
            // below is inserted as is.
            labelId.InnerHtml = HttpUtility.HtmlEncode(((InterfaceInfo)interfaceDataSet[i]).Name);

            tdT.Attributes["align"] = "center";

            //Description
            tdT = new HtmlGenericControl("td");
            trT.Controls.Add(tdT);

            HtmlGenericControl labelDescription = new HtmlGenericControl("label");
            labelDescription.ID = "LABEL_DESCRIPTION" + "_" + ((InterfaceInfo)interfaceDataSet[i]).Id;
            tdT.Controls.Add(labelDescription);

            labelDescription.InnerHtml = HttpUtility.HtmlEncode(((InterfaceInfo)interfaceDataSet[i]).Description);

            tdT.Attributes["align"] = "center";

            //Status             
            tdT = new HtmlGenericControl("td");
            trT.Controls.Add(tdT);

            tdT.Attributes["align"] = "center";

            HtmlGenericControl labelStatus = new HtmlGenericControl("label");
            labelStatus.ID = "LABEL_STATUS" + "_" + ((InterfaceInfo)interfaceDataSet[i]).Id;
            labelStatus.InnerHtml = ((InterfaceInfo)interfaceDataSet[i]).Status;

            tdT.Controls.Add(labelStatus);

            if (((InterfaceInfo)interfaceDataSet[i]).Status == "Active")
            {
                AutoPostBack.Enabled = true;
            }

            //Config    
            tdT = new HtmlGenericControl("td");
            tdT.Attributes["align"] = "center";

            Button configButton = new Button();
            trT.Controls.Add(tdT);
            tdT.Controls.Add(configButton);

            // The button has already been added to the cell. When ConfigPath is empty, setting the
            // cell's InnerHtml replaces its child controls, so the cell renders empty.
            if (((InterfaceInfo)interfaceDataSet[i]).ConfigPath != "")
            {
                configButton.ID = "CONFIGBUTTON" + "_" + ((InterfaceInfo)interfaceDataSet[i]).Id;
                configButton.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_CONFIG"), CultureInfo.CurrentCulture);
                configButton.BackColor = System.Drawing.Color.FromArgb(21, 123, 22);
                configButton.ForeColor = System.Drawing.Color.White;
                configButton.Font.Size = new FontUnit("15");
                configButton.Click += new EventHandler(ConfigButtonClicked);
                configButton.Width = 120;
                configButton.Height = 30;
            }
            else
            {
                ((HtmlGenericControl)tdT).InnerHtml = "";
            }
            //Log               
            tdT = new HtmlGenericControl("td");
            trT.Controls.Add(tdT);

            tdT.Attributes["align"] = "center";

            Button button = new Button();
            button.ID = "BUTTON_LOG" + "_" + ((InterfaceInfo)interfaceDataSet[i]).Id;
            button.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_LOG"), CultureInfo.CurrentCulture);
            button.BackColor = System.Drawing.Color.FromArgb(6, 142, 142);
            button.ForeColor = System.Drawing.Color.White;
            button.Font.Size = new FontUnit("15");
            button.Click += new EventHandler(ButtonLogClick);
            button.Width = 120;
            button.Height = 30;
            tdT.Controls.Add(button);

            PlaceHolderTableContent.Controls.Add(trT);

        }

        // Each list with no items gets its own message row spanning the six columns, so two such
        // rows can appear.
        if (numberOfRows == 0)
        {
            HtmlGenericControl trT = new HtmlGenericControl("tr");
            HtmlGenericControl tdT = new HtmlGenericControl("td");
            tdT.Attributes["colspan"] = "6";
            trT.Controls.Add(tdT);
            tdT.Attributes["align"] = "center";
            HtmlGenericControl labelEmpty = new HtmlGenericControl("label");
            tdT.Controls.Add(labelEmpty);
            labelEmpty.InnerHtml = "<br /><strong>" + System.Convert.ToString(GetGlobalResourceObject("Resource", "WEBINTERFACES_NO_INTERFACES"), CultureInfo.CurrentCulture) + "</strong>";
            PlaceHolderTableContent.Controls.Add(trT);
        }

        // The same variables are reused for the second list. numberOfRows now counts house-base
        // classes, and the later empty check relies on that.
        interfaceDataSet = LogicHouseBase.GetClassInfo(Application, false);

        numberOfRows = interfaceDataSet.Count;

        for (int i = 0; i < numberOfRows; i++)
        {

            HtmlGenericControl trT = new HtmlGenericControl("tr");
            trT.ID = "TABLE_" + ((InterfaceAndClassInfo)interfaceDataSet[i]).Id;

            HtmlGenericControl tdT;

            //Active             
            tdT = new HtmlGenericControl("td");
            trT.Controls.Add(tdT);

            CheckBox checkbox = new CheckBox();
            checkbox.ID = "CHECKBOX_ACTIVE" + "_" + ((InterfaceAndClassInfo)interfaceDataSet[i]).Id;
            checkbox.Checked = ((InterfaceAndClassInfo)interfaceDataSet[i]).Status == "Active";
            checkbox.AutoPostBack = true;
            checkbox.CheckedChanged += new EventHandler(SingleCheckBoxClicked);

            tdT.Controls.Add(checkbox);
            tdT.Attributes["align"] = "center";

            //Name
            tdT = new HtmlGenericControl("td");
            trT.Controls.Add(tdT);

            HtmlGenericControl labelId = new HtmlGenericControl("label");
            labelId.ID = "LABEL_NAME" + "_" + ((InterfaceAndClassInfo)interfaceDataSet[i]).Id;
            tdT.Controls.Add(labelId);
            labelId.InnerHtml = HttpUtility.HtmlEncode(((InterfaceAndClassInfo)interfaceDataSet[i]).Name);

            tdT.Attributes["align"] = "center";

            //Description
            tdT = new HtmlGenericControl("td");
            trT.Controls.Add(tdT);

            HtmlGenericControl labelDescription = new HtmlGenericControl("label");
            labelDescription.ID = "LABEL_DESCRIPTION" + "_" + ((InterfaceAndClassInfo)interfaceDataSet[i]).Id;
            tdT.Controls.Add(labelDescription);
            labelDescription.InnerHtml = HttpUtility.HtmlEncode(((InterfaceAndClassInfo)interfaceDataSet[i]).Description);

            tdT.Attributes["align"] = "center";

            //Status             
            tdT = new HtmlGenericControl("td");
            trT.Controls.Add(tdT);

            tdT.Attributes["align"] = "center";

            HtmlGenericControl labelStatus = new HtmlGenericControl("label");
            labelStatus.ID = "LABEL_STATUS" + "_" + ((InterfaceAndClassInfo)interfaceDataSet[i]).Id;
            labelStatus.InnerHtml = ((InterfaceAndClassInfo)interfaceDataSet[i]).Status;

            tdT.Controls.Add(labelStatus);

            if (((InterfaceAndClassInfo)interfaceDataSet[i]).Status == "Active")
            {
                AutoPostBack.Enabled = true;
            }
            //Config    
            tdT = new HtmlGenericControl("td");
            trT.Controls.Add(tdT);

            tdT.Attributes["align"] = "center";

            if (((InterfaceAndClassInfo)interfaceDataSet[i]).ConfigPath != "")
            {
                // For classes the config column uses a loaded ConfigButtonComponent instead of a
                // plain Button. Its ID ConfigButtonComponent_Id puts the Id at index 1 for
                // RedirectClicked, which is wired to its ReDirect event.
                ConfigButtonComponent configButton = (ConfigButtonComponent)LoadControl("~/UserControls/ConfigButtonComponent.ascx");
                configButton.ID = "ConfigButtonComponent_" + ((InterfaceAndClassInfo)interfaceDataSet[i]).Id;
                configButton.configPath = ((InterfaceAndClassInfo)interfaceDataSet[i]).ConfigPath;
                configButton.serviceName = ((InterfaceAndClassInfo)interfaceDataSet[i]).Service;
                configButton.isConfigurationPage = true;

                tdT.Controls.Add(configButton);
                configButton.ReDirect += new EventHandler(RedirectClicked);

            }
            else
            {
                tdT.InnerHtml = "";
            }
            //Log           
            tdT = new HtmlGenericControl("td");
            trT.Controls.Add(tdT);

            tdT.Attributes["align"] = "center";

            Button button = new Button();
            tdT.Controls.Add(button);
            button.ID = "BUTTON_LOG" + "_" + ((InterfaceAndClassInfo)interfaceDataSet[i]).Id;
            button.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_LOG"), CultureInfo.CurrentCulture);
            button.BackColor = System.Drawing.Color.FromArgb(6, 142, 142);
            button.ForeColor = System.Drawing.Color.White;
            button.Font.Size = new FontUnit("15");
            // Both lists share ButtonLogClick, so both use the BUTTON_LOG_Id form that the handler
            // splits.
            button.Click += new EventHandler(ButtonLogClick);
            button.Width = 120;
            button.Height = 30;
            tdT.Controls.Add(button);

            PlaceHolderTableContent.Controls.Add(trT);

        }


        if (numberOfRows == 0)
        {
            HtmlGenericControl trT = new HtmlGenericControl("tr");
            HtmlGenericControl tdT = new HtmlGenericControl("td");
            tdT.Attributes["colspan"] = "6";
            trT.Controls.Add(tdT);
            tdT.Attributes["align"] = "center";
            HtmlGenericControl labelEmpty = new HtmlGenericControl("label");
            tdT.Controls.Add(labelEmpty);
            labelEmpty.InnerHtml = "<br /><strong>" + System.Convert.ToString(GetGlobalResourceObject("Resource", "WEBINTERFACES_NO_INTERFACES"), CultureInfo.CurrentCulture) + "</strong>";
            PlaceHolderTableContent.Controls.Add(trT);
        }
    }

    protected void ButtonNewClicked(Object sender, EventArgs e)
    {
        WebConfigSettings webConfigSettings = new WebConfigSettings();

        Response.Redirect(webConfigSettings.ScriptsPath + "/Panels/Computer/Assistants/Interface/NewInterface.aspx");
    }

    protected void ButtonLogClick(Object sender, EventArgs e)
    {
        WebConfigSettings webConfigSettings = new WebConfigSettings();

        // Index 2 of BUTTON_LOG_Id is the Id, which is passed to the log page as idInterface.
        Response.Redirect(webConfigSettings.ScriptsPath + "/Panels/Computer/Assistants/Interface/LogInterface.aspx?idInterface=" + ((Button)sender).ID.Split('_')[2]);
    }

    protected void ConfigButtonClicked(Object sender, EventArgs e)
    {
        // CONFIGBUTTON_Id has no inner underscore, so the Id is at index 1 here, not 2. The target
        // is the app-relative interface folder plus the path LogicInterface returns for that Id.
        String Id = ((Button)sender).ID.Split('_')[1];

        WebConfigSettings webConfigSettings = new WebConfigSettings();

        Response.Redirect("~/Panels/Computer/Assistants/Interface/" + LogicInterface.GetInterfaceConfigPath(Application, false, Id));
    }

    void RedirectClicked(Object sender, EventArgs e)
    {
        // The target is ScriptsPath plus the ConfigurationPath value that GetMinimumProperty
        // returns for that Id.
        String Id = ((ConfigButtonComponent)sender).ID.Split('_')[1];

        WebConfigSettings webConfigSettings = new WebConfigSettings();

        Response.Redirect(webConfigSettings.ScriptsPath + "/" + GetMinimumProperty("ConfigurationPath", Application, Server, false, Id, ""));
    }



    void SingleCheckBoxClicked(Object sender, EventArgs e)
    {
        // Turned off here; RefreshTable below turns it back on only if some item still has the
        // status "Active" after the change.
        AutoPostBack.Enabled = false;

        // The Id goes to both logic classes, whichever list the clicked row came from.
        LogicInterface.Active(Application, false, ((CheckBox)sender).ID.Split('_')[2]);
        LogicHouseBase.Active(Application, false, ((CheckBox)sender).ID.Split('_')[2]);

        //Refresh Table
        RefreshTable();
        // The table was already built in Page_Load, before this event ran, so it is rebuilt above
        // to show the new statuses. AfterPost follows that rebuild.
        PostBackData.AfterPost(MainScriptManager);
    }
}
