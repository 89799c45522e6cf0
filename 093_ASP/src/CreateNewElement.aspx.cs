using System;
using System.IO;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public partial class Panels_Computer_Map_CreateNewElement : Visi2PageBase
{
    #region Variables

    private Visi2Helper _visi2Helper;

    #endregion

    #region Events

    protected void Page_Init(object sender, EventArgs e)
    {
        // The master page must not redirect on save, because this page decides after saving
        // whether to open a setup page or go back.
        Master.DoNotRedirectAfterSave = true;
        Master.SaveClicked += SaveClicked;
        // This runs in Init, before posted form values are loaded, so the query-string values are
        // only defaults and anything the user has edited wins on postback.
        SetInitialValues();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight(VisiRights.VISI_RIGHT_CONFIG, null);
        _visi2Helper = new Visi2Helper(Request);
        if (string.IsNullOrEmpty(Visi2Helper.TemplatePath))
        {
            throw new DirectoryNotFoundException("Die Verzeichnis für die Vorlagen darf nicht leer sein.");
        }
        if (!Directory.Exists(Visi2Helper.TemplatePath))
        {
            throw new DirectoryNotFoundException("Das Verzeichnis für die Vorlagen '" + Visi2Helper.TemplatePath + "' konnte nicht gefunden werden.");
        }
    }

    private void SetInitialValues()
    {
        // position
        TextBoxPosP.Text = Request.QueryString["usercontrols_posp_range"];
        decimal posX;
        // If the value is missing or unparseable, TryParse leaves 0, so the position falls back to
        // 0.
        decimal.TryParse(Request.QueryString["usercontrols_posx_range"], out posX);
        // Math.Round rounds halves to even by default, so 2.5 becomes 2 and 3.5 becomes 4.
        TextBoxPosX.Text = ((int)Math.Round(posX)).ToString();
        decimal posY;
        decimal.TryParse(Request.QueryString["usercontrols_posy_range"], out posY);
        TextBoxPosY.Text = ((int)Math.Round(posY)).ToString();

        // category and device
        ReloadServices();

        // interface          
        ListBoxInterface.Items.Add(new ListItem("Keine", string.Empty));
        string interfacePath = Path.Combine(Visi2Helper.HouseBasePath, "interfaces");
        if (Directory.Exists(interfacePath))
        {
            foreach (string entry in Directory.GetDirectories(interfacePath))
            {
                HouseBaseAccess interfaceAccess = new HouseBaseAccess(entry);
                ListBoxInterface.Items.Add(interfaceAccess.EntryName);
            }
        }
    }

    protected void ListBoxCategory_SelectedIndexChanged(object sender, EventArgs e)
    {
        ReloadServices();
        ReloadSwitches();
    }

    protected void ListBoxDevice_SelectedIndexChanged(object sender, EventArgs e)
    {
        ReloadTemplates();
        ReloadSwitches();
    }

    private void ReloadSwitches()
    {
        ConfigRowSwitch.Visible = (ListBoxCategory.SelectedValue == "device" &&
                                   ListBoxDevice.SelectedValue == "switch");
    }

    private void ReloadServices()
    {
        ListBoxDevice.Items.Clear();

        // switch between normal and virtual devices
        string path = Visi2Helper.HouseBasePath + "/";
        if (ListBoxCategory.SelectedValue == "virtual")
        {
            path = Visi2Helper.HouseBasePath + "/virtual/";
        }

        // fill names
        foreach (string entry in Directory.GetDirectories(path))
        {
            string temp = Path.GetFileName(entry);
            if (!string.IsNullOrEmpty(temp))
            {
                HouseBaseType type = HouseBaseHelper.GetHouseBaseType(Path.Combine(entry, "entrytype.txt"));
                string typeString = HouseBaseHelper.GetHouseBaseTypeAsString(Path.Combine(entry, "entrytype.txt"));
                switch (type)
                {
                    case HouseBaseType.Infrastructure:
                        continue;
                    case HouseBaseType.Root:
                        continue;
                }
                // Error, element-filter and building entries are never offered as device types.
                if (type != HouseBaseType.Error && 
                    type != HouseBaseType.ElementFilter && 
                    type != HouseBaseType.Building)
                {
                    // A device type is listed only if it has at least one template, so
                    // ReloadTemplates has something to fill.
                    int count = Visi2Helper.GetTemplates(ListBoxCategory.SelectedValue, temp).Count;
                    if (count > 0)
                    {
                        ListBoxDevice.Items.Add(new ListItem(typeString, temp));
                    }
                }
            }
        }

        // The first entry that is a template should be selected
        ListBoxDevice.SelectedIndex = 0;
        // Refresh the grid row and the templates here, since the device list has been rebuilt.
        ReloadSwitches();
        ReloadTemplates();

    }

    private void ReloadTemplates()
    {
        ListBoxTemplate.Items.Clear();
        foreach (ListItem item in Visi2Helper.GetTemplates(ListBoxCategory.SelectedValue, ListBoxDevice.SelectedValue))
        {
            ListBoxTemplate.Items.Add(item);
        }
    }

    private void SaveClicked(object sender, EventArgs e)
    {
        // The save handler runs whatever the validator's result is, so it has to stop here itself
        // when the node name is invalid.
        if (!cvNodeName.IsValid)
        {
            return;
        }

        string templatePath = Visi2Helper.TemplatePath + "/" + ListBoxTemplate.SelectedValue;
        string destinationPath = GetElementPath();
        InterfacesAndClasses.HouseBaseAccess houseBaseAccess = new HouseBaseAccess(destinationPath);

        string description = TextBoxDescription.Text;
        if (string.IsNullOrWhiteSpace(description))
        {
            // An empty or blank description falls back to the node's entry name.
            description = houseBaseAccess.EntryName;
        }

        string interfaceName = ListBoxInterface.SelectedValue;

        // Any grid larger than 1 by 1 counts as a switch grid here, whatever the category.
        if (IsSwitch)
        {
            InstantiateMultipleSwitches(templatePath, destinationPath, description, TextBoxPosP.Text, TextBoxPosX.Text, TextBoxPosY.Text, interfaceName);
        }
        else
        {
            InstantiateSingleInstance(templatePath, destinationPath, description, TextBoxPosP.Text, TextBoxPosX.Text, TextBoxPosY.Text, interfaceName);
        }

        // refresh tree
        Session["vt_menu_refresh"] = null;

        string positionUrl = Request.QueryString["current"];

        PopUpType popUpType = PopUpInfo.GetPopUpType(ListBoxCategory.SelectedValue, ListBoxDevice.SelectedValue);
        // A grid of switches never opens a setup page, because several elements are created at
        // once; it goes back instead.
        if (popUpType != PopUpType.None && !IsSwitch)
        {
            string configUrl = PopUpInfo.Get(popUpType).ConfigPage;
            configUrl = configUrl + "?entry=" + Visi2Helper.UrlEncode(houseBaseAccess.EntryName);
            configUrl = configUrl + "&current=" + Visi2Helper.UrlEncode(positionUrl);
            Response.Redirect(configUrl);
            ScriptManager.RegisterStartupScript(Page, GetType(), string.Empty, "window.location.href = '" + configUrl + "';", true);
            return;
        }

        Master.Back();
    }

    /// <summary>
    /// Elements are numbered row by row. With 3 across and 2 down, row 0 gets 1 to 3 and row 1 gets
    /// 4 to 6.
    /// </summary>
    private void InstantiateMultipleSwitches(string templatePath, string destinationPath, string description, string posP, string posX, string posY, string interfaceName)
    {
        int counter = 1;

        int horizontal = int.Parse(ListBoxSwitchHorizontal.SelectedValue);
        int vertical = int.Parse(ListBoxSwitchVertical.SelectedValue);

        int xStart = int.Parse(posX);
        int yStart = int.Parse(posY);

        for (int i = 0; i < vertical; i++)
        {
            for (int j = 0; j < horizontal; j++)
            {
                // Each name is the base path plus " n", which matches the names the validator
                // checks.
                string name = destinationPath + " " + counter;
                string desc = description + " " + counter;
                // The step is 20 in each direction. For column 2 of row 1 this gives x = xStart +
                // 40 and y = yStart + 20.
                int x = xStart + (j * 20);
                int y = yStart + (i * 20);
                InstantiateSingleInstance(templatePath, name, desc, posP, x.ToString(), y.ToString(), interfaceName);
                counter++;
            }
        }
    }

    private static void InstantiateSingleInstance(string templatePath, string destinationPath, string description, string posP, string posX, string posY, string interfaceName)
    {
        InterfacesAndClasses.HouseBaseAccess houseBaseAccess = Visi2Helper.InstantiateFromTemplate(templatePath, destinationPath, description);
        houseBaseAccess.WriteText("0", posP);
        houseBaseAccess.WritePosXY(new System.Drawing.Point(int.Parse(posX), int.Parse(posY)));
        // The interface is written only if one was chosen. The "Keine" entry has an empty value,
        // so it writes nothing.
        if(!string.IsNullOrWhiteSpace(interfaceName))
        {
            houseBaseAccess.WriteText("12", interfaceName);
        }
    }

    protected void ValidateTextBoxNodeName(object source, ServerValidateEventArgs args)
    {
        if (string.IsNullOrWhiteSpace(TextBoxNodeName.Text))
        {
            args.IsValid = false;
            cvNodeName.ErrorMessage = "Es ist kein Knotenname eingegeben worden.";
            return;
        }

        if (Visi2Helper.HasStringSpecialChars(TextBoxNodeName.Text))
        {
            args.IsValid = false;
            cvNodeName.ErrorMessage = "Es sind ungültige Zeichen im Namen enthalten.`\n`\ngültig: alles außer ";
            return;
        }

        // A single element fails if its folder already exists. A grid fails if any of the numbered
        // folders it would create already exists.
        if (!IsSwitch)
        {
            if (Directory.Exists(GetElementPath()))
            {
                args.IsValid = false;
                cvNodeName.ErrorMessage = "Der gewählte Knotenname existiert schon.`\n`\nbitte anderen Namen nehmen.";
            }
        }
        else
        {
            int horizontal = int.Parse(ListBoxSwitchHorizontal.SelectedValue);
            int vertical = int.Parse(ListBoxSwitchVertical.SelectedValue);
            int numberOfSwitches = horizontal * vertical;
            // The loop does not stop at the first clash, so the message names the highest-numbered
            // existing node.
            for (int i = 1; i <= numberOfSwitches; i++)
            {
                if (Directory.Exists(GetElementPath() + " " + i))
                {
                    args.IsValid = false;
                    cvNodeName.ErrorMessage = "Der gewählte Knotenname ist nicht verfügbar, da der Knoten " + Path.GetFileName(GetElementPath())+" "+i+" schon existiert.";
                }
            }
        }
    }

    private string GetElementPath()
    {
        // The node folder is HouseBasePath/category/device/name. Both SaveClicked and the
        // validator depend on this same layout.
        return Path.Combine(Visi2Helper.HouseBasePath, ListBoxCategory.SelectedValue, ListBoxDevice.SelectedValue, TextBoxNodeName.Text);
    }

    private bool IsSwitch
    {
        // The grid sizes are compared as strings, so only the exact value "1" in both lists means
        // a single element.
        get { return ListBoxSwitchHorizontal.SelectedValue != "1" || ListBoxSwitchVertical.SelectedValue != "1"; }
    }

    #endregion
}
