/*
 * Creates one new map element, or a grid of numbered elements, by copying a template into the
 * house base. Page_Init seeds the position fields from the query string and fills the interface,
 * device and template lists. The device list is rebuilt when the category changes and the template
 * list when the device changes. When the master page raises SaveClicked, the name validator's
 * result is checked, the template is copied, and the user is redirected to the element's popup
 * configuration page or sent back.
 */
using System;
using System.IO;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses2;
using InterfacesAndClasses;
using System.Drawing;
using HouseBaseData.Enum;
using ListItem = System.Web.UI.WebControls.ListItem;

public partial class Panels_Computer_Map_CreateNewElement : Visi2PageBase
{
    private Visi2Helper visi2Helper;

    protected void Page_Init(object sender, EventArgs e)
    {
        // The master page is told to neither redirect nor show a message on save, so SaveClicked
        // controls where the user goes next.
        Master.DoNotRedirectAfterSave = true;
        Master.DontShowMessageOnSave = true;

        Master.SaveClicked += SaveClicked;

        // Runs on every request, postbacks included, so the lists are rebuilt before ASP.NET
        // applies posted selections.
        Initialize();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // The right check runs before the helper is built or the template folder is examined.
        SecurityHelper.CheckRight(TopLevelCategories.Configuration, UserRightCategory.Edit);

        visi2Helper = new Visi2Helper(this.Request);

        // A missing or empty template path stops the page with an exception, since SaveClicked
        // copies from this folder.
        if (string.IsNullOrEmpty(Visi2Helper.TemplatePath))
        {
            throw new DirectoryNotFoundException(Resources.Resource.CONFIG_CREATE_MSG_ERROR_TEMPLATE_PATH_NOT_SET);
        }
        if (!Directory.Exists(Visi2Helper.TemplatePath))
        {
            throw new DirectoryNotFoundException(string.Format(Resources.Resource.CONFIG_CREATE_MSG_ERROR_SET_TEMPLATE_PATH_NOT_FOUND, Visi2Helper.TemplatePath));
        }
    }

    private void Initialize()
    {
        TextBoxPosP.Text = Request.QueryString["map"];

        decimal decX;
        // A failed parse leaves 0, so a missing x shows "0". Math.Round rounds halves to even, so
        // 12.5 becomes 12 and 13.5 becomes 14.
        decimal.TryParse(Request.QueryString["x"], out decX);
        TextBoxPosX.Text = ((int)Math.Round(decX)).ToString();

        decimal decY;
        decimal.TryParse(Request.QueryString["y"], out decY);
        TextBoxPosY.Text = ((int)Math.Round(decY)).ToString();

        InitDevices();

        InitListBoxInterface();
    }

    private void InitListBoxInterface()
    {
        // The "none" entry has an empty value, which makes SaveNewElement skip writing an
        // Interface field.
        ListBoxInterface.Items.Add(new ListItem(Resources.Resource.CHOICE_NONE, string.Empty));
        string interfacePath = Path.Combine(Visi2Helper.HouseBasePath, "Interface");
        if (Directory.Exists(interfacePath))
        {
            foreach (string dir in Directory.GetDirectories(interfacePath))
            {
                // Each folder under Interface is listed by its entry name, used as both text and
                // value.
                HouseBaseAccess ifce = new HouseBaseAccess(dir);
                ListBoxInterface.Items.Add(ifce.EntryName);
            }
        }
    }

    protected void ListBoxCategory_SelectedIndexChanged(object sender, EventArgs e)
    {
        InitDevices();
        UpdateShowHideSwitchRow();
    }

    protected void ListBoxDevice_SelectedIndexChanged(object sender, EventArgs e)
    {
        InitTemplates();
        UpdateShowHideSwitchRow();
    }

    private void UpdateShowHideSwitchRow()
    {
        // The switch grid row is shown only for the Sensors category with the Switch device
        // chosen. IsCreateMoreThanOneElement reads its two lists.
        ConfigRowSwitch.Visible = ListBoxCategory.SelectedValue == "Sensors" && ListBoxDevice.SelectedValue == "Switch";
    }

    private void InitDevices()
    {
        ListBoxDevice.Items.Clear();

        // Actors is the default, and any category other than "Sensors" reads from it.
        string path = Visi2Helper.HouseBasePath + "\\Actors";
        if (ListBoxCategory.SelectedValue == "Sensors")
            path = Visi2Helper.HouseBasePath + "\\Sensors";

        foreach (string dir in Directory.GetDirectories(path))
        {
            string name = Path.GetFileName(dir);

            if (string.IsNullOrEmpty(name))
                continue;

            // The type is looked up for a path one level below the device folder.
            HouseBaseType t = HouseBaseHelper.GetHouseBaseType(Path.Combine(dir, "pseudosubdir"));
            string s = HouseBaseHelper.GetHouseBaseTypeAsString(Path.Combine(dir, "pseudosubdir"));

            // Entries of these types are skipped and never offered as devices.
            switch (t)
            {
                case HouseBaseType.Undefined:
                case HouseBaseType.EventTimer:
                case HouseBaseType.Searching:
                case HouseBaseType.Plugins:
                case HouseBaseType.TCPCom:
                    continue;
            }

            // A device is offered only when it has at least one template for the current category.
            if (Visi2Helper
                .GetTemplates(ListBoxCategory.SelectedValue, name).Count > 0)
            {
                ListBoxDevice.Items.Add(new ListItem(s, name));
            }
        }
        ListBoxDevice.SelectedIndex = 0;
        
        // The device list now starts at its first entry, so the switch row and templates are
        // refreshed to match.
        UpdateShowHideSwitchRow();

        // reinit templates
        InitTemplates();
    }

    private void InitTemplates()
    {
        ListBoxTemplate.Items.Clear();
        foreach (ListItem t in Visi2Helper.GetTemplates(ListBoxCategory.SelectedValue, ListBoxDevice.SelectedValue))
        {
            ListBoxTemplate.Items.Add(t);
        }
    }

    private void SaveClicked(object sender, EventArgs e)
    {
        // Returns with nothing written when the node-name validator failed.
        if (!cvNodeName.IsValid)
            return;

        // Template folder and node name are taken from the current list selections and text box.
        string src = Visi2Helper.TemplatePath + "\\" + ListBoxTemplate.SelectedValue;
        string dest = GetNewElementDirectory();
        HouseBaseAccess newHba = new HouseBaseAccess(dest);

        string desc = TextBoxDescription.Text;
        // A blank description falls back to the new directory's entry name.
        if (string.IsNullOrWhiteSpace(desc))
            desc = newHba.EntryName;
        string interfaceString = ListBoxInterface.SelectedValue;

        if (IsCreateMoreThanOneElement)
        {
            SaveNewElements(src, dest, desc, TextBoxPosP.Text, TextBoxPosX.Text, TextBoxPosY.Text, interfaceString);
        }
        else
        {
            SaveNewElement(src, dest, desc, TextBoxPosP.Text, TextBoxPosX.Text, TextBoxPosY.Text, interfaceString);
        }

        // Session["MapElements"] may be cached and should be reinit
        Session["MapElements"] = null;

        string backAds = Request.QueryString["BackAds"];
        PopUpType popUpType = PopUpInfo.GetPopUpType(ListBoxCategory.SelectedValue, ListBoxDevice.SelectedValue);
        // The popup configuration page opens only for a single new element. Grids and types
        // without a popup go back.
        if (popUpType != PopUpType.Undefined && !IsCreateMoreThanOneElement)
        {
            string pageUrl = PopUpInfo.Get(popUpType).ConfigPage;
            // The entry name and return address are URL-encoded into the configuration page's
            // query string.
            pageUrl += "?entryname=" + Visi2Helper.UrlEncode(newHba.EntryName);
            pageUrl += "&BackAds=" + Visi2Helper.UrlEncode(backAds);

            Response.Redirect(pageUrl);
            ScriptManager.RegisterStartupScript(Page, GetType(), string.Empty, "top.setUrlOfCurrentIframe('" + pageUrl + "');", true);
        }

        else
            Master.Back();
    }

    /// <summary>
    /// Rows come from the horizontal list and columns from the vertical list. Elements are numbered
    /// from 1, row by row within each column step, and spaced 20 units apart.
    /// </summary>
    private void SaveNewElements(string src, string dest, string desc, string posP, string posX, string posY, string interfaceString)
    {
        // add a number for each new element
        int counter = 1;

        // get dimension and cast it to int
        int rows = int.Parse(ListBoxSwitchHorizontal.SelectedValue);
        int cols = int.Parse(ListBoxSwitchVertical.SelectedValue);

        // casting positions from string to int
        int curPosX = int.Parse(posX);
        int curPosY = int.Parse(posY);

        // helper variables for calculating next position
        int iterationCountHorizontal = 0;
        int iterationCountVertical = 0;

        // create elements
        for (int i = 0; i < cols; i++)
        {
            iterationCountVertical = i;

            for (int j = 0; j < rows; j++)
            {
                iterationCountHorizontal = j;
                //Path
                string pathDest = dest + "_" + counter;

                // Description
                string newDesc = desc + " " + counter;

                // calculate current position
                int nextPosX = curPosX + (iterationCountHorizontal * 20);
                // Start (100,50) with 2×2 gives _1 at (100,50), _2 at (120,50), _3 at (100,70) and
                // _4 at (120,70).
                int nextPosY = curPosY + (iterationCountVertical * 20);

                // create element
                SaveNewElement(src, pathDest, newDesc, posP, nextPosX.ToString(), nextPosY.ToString(), interfaceString);

                counter++;
            }
        }
    }

    private static void SaveNewElement(string src, string dest, string desc, string posP, string posX, string posY, string interfaceString)
    {
        // The template is copied to dest first, and the new node's fields are then written.
        // int.Parse throws if the position text boxes hold non-integers.
        HouseBaseAccess hba = Visi2Helper.InstantiateFromTemplate(src, dest, desc);

        hba.WriteText("PosP", posP);
        hba.WritePosXY(new Point(int.Parse(posX), int.Parse(posY)));
        if (!string.IsNullOrWhiteSpace(interfaceString))
            hba.WriteText("Interface", interfaceString);

    }

    /// <summary>
    /// Checks run in order: blank name, special characters, then existing directories. The first
    /// two return at once with their own message.
    /// </summary>
    protected void ValidateTextBoxNodeName(object source, ServerValidateEventArgs args)
    {
        // empty string test
        if (string.IsNullOrWhiteSpace(TextBoxNodeName.Text))
        {
            args.IsValid = false;
            cvNodeName.ErrorMessage = Resources.Resource.CONFIG_CREATE_MSG_EMPTY_NODENAME;
            return;
        }
        // Invalid char test
        if (Visi2Helper.HasStringSpecialChars(TextBoxNodeName.Text))
        {
            args.IsValid = false;
            cvNodeName.ErrorMessage = Resources.Resource.CONFIG_MSG_ERROR_SYMBOL_INVALID;
            return;
        }

        // existing node name test
        if (!IsCreateMoreThanOneElement)
        {
            if (Directory.Exists(GetNewElementDirectory()))
            {
                args.IsValid = false;
                cvNodeName.ErrorMessage = Resources.Resource.CONFIG_CREATE_MSG_NODENAME_EXISTS;
                return;
            }
        }
        else
        {
            int rows = int.Parse(ListBoxSwitchHorizontal.SelectedValue);
            int cols = int.Parse(ListBoxSwitchVertical.SelectedValue);

            int itemCount = rows * cols;

            // The loop does not stop at a match, so with _2 and _5 present the message names 5.
            for (int i = 1; i <= itemCount; i++)
            {
                if (Directory.Exists(GetNewElementDirectory() + "_" + i))
                {
                    args.IsValid = false;
                    cvNodeName.ErrorMessage = string.Format(Resources.Resource.CONFIG_CREATE_MSG_NODENAME_EXISTS_DETAILS,
                        Path.GetFileName(GetNewElementDirectory()), i);
                }
            }
        }
    }

    private string GetNewElementDirectory()
    {
        // example: base\Actors\Light\SwiXXX
        return Path.Combine(Visi2Helper.HouseBasePath, ListBoxCategory.SelectedValue, ListBoxDevice.SelectedValue, TextBoxNodeName.Text);
    }

    private bool IsCreateMoreThanOneElement
    {
        get
        {
            // Any choice other than 1 in either list means a grid, even 1×3.
            bool result = ListBoxSwitchHorizontal.SelectedValue != "1" || ListBoxSwitchVertical.SelectedValue != "1";

            return result;
        }
    }
}
