/*
 * Edits one panel item kept by HouseBase. The query string names the block and either an existing
 * item index or a kind of new item, and Page_Load rebuilds the item on every request so the click
 * handlers can use it. On the first request the form rows are shown or hidden by item type and
 * filled from the item, including its comma-separated qualifier. Saving copies the form back into
 * the item, rebuilds the qualifier, updates or adds the item and redirects to ShowPanel.aspx, as
 * Delete and Return also do.
 */
using System;

using InterfacesAndClasses;
using System.Collections;
using System.Drawing;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public partial class Panels_Computer_Panel_EditItem : System.Web.UI.Page
{
    /// <summary>
    /// Built again in each Page_Load because ASP.NET creates a new page object per request; the
    /// save, delete and special-setting handlers run after Load and depend on it.
    /// </summary>
    private PanelsItem item;
    /// <summary>
    /// Block key from the query string; it is passed to every HouseBase call and carried into every
    /// redirect.
    /// </summary>
    string block;
    /// <summary>
    /// Set from qualifier entries 2 and 4 while the form is filled on the first request.
    /// </summary>
    Int16 itemColor1, itemColor2;

    protected void Page_Load(object sender, EventArgs e)
    {
        // Block must be present, since ToString is called on it directly.
        block = Request.QueryString["Block"].ToString();

        {
            if (Request.QueryString["ItemIndex"] != null)
            {
                HouseBase houseBase = new HouseBase();
                item = houseBase.GetPanelItem(block, Int32.Parse(Request.QueryString["ItemIndex"].ToString()));
            }

            // Checked after ItemIndex, so when both keys are present the new item replaces the
            // loaded one.
            if (Request.QueryString["NewItem"] != null)
            {
                switch (Request.QueryString["NewItem"].ToString())
                {
                    case "image":
                        if (Request.QueryString["Variant"] == "true")
                        {
                            item = new PanelsItemImage(PanelsItem.ItemType.imageVariable);
                        }
                        else
                        {
                            item = new PanelsItemImage(PanelsItem.ItemType.image);
                        }
                        break;

                    case "label":
                        if (Request.QueryString["Variant"] == "true")
                        {
                            item = new PanelsItemLabel(PanelsItem.ItemType.textVariable);
                        }
                        else
                        {
                            item = new PanelsItemLabel(PanelsItem.ItemType.text);
                        }
                        break;

                    case "camera":
                        item = new PanelsItemCamera(PanelsItem.ItemType.camera);
                        break;

                    case "refreshPicture":
                        item = new PanelsItemRefreshPicture(PanelsItem.ItemType.refreshPicture);
                        break;

                    case "button":
                        item = new PanelsItemButton(PanelsItem.ItemType.button);
                        break;

                    case "popupEntry":
                        item = new PanelsItemPopupEntry(PanelsItem.ItemType.popupEntry);
                        break;

                    case "slider":
                        item = new PanelsItemSlider(PanelsItem.ItemType.slider);
                        break;

                    case "switch":
                        item = new PanelsItemSwitch(PanelsItem.ItemType.switche);
                        break;
                }

                // A new item needs numeric Color, Rank and Mode keys; Rank serves as both the rank
                // and the z-index, so later items stack above earlier ones.
                item.panelColor = Int16.Parse(Request.QueryString["Color"].ToString());
                item.rank = Int16.Parse(Request.QueryString["Rank"].ToString());
                item.labelColor = 1;
                item.action = 0;
                item.display = true;
                item.position = new PanelsItemPosition();
                // New items start at top 100, left 100, with a 150 by 75 box until the user edits
                // the position.
                item.position.top = 100;
                item.position.left = 100;
                item.position.witdh = 150;
                item.position.height = 75;
                item.position.zIndex = Int32.Parse(Request.QueryString["Rank"].ToString());
                item.displayMode = Int32.Parse(Request.QueryString["Mode"].ToString());
            }
        }

        if (!IsPostBack)
        {
            // Title

            PageHeaderTextLabel.Text = item.name;

            // General tab

            if (item.definition == 1)
            {
                ConfigRowLabelType.Visible = true;
            }
            else
            {
                ConfigRowLabelType.Visible = false;
            }


            // The checkbox state and the current code are read before Init and then restored, so a
            // code already in GeneralTab survives Init unless the hide box is checked.
            bool hide = HideDuplicateCheckbox.Checked;
            string code = GeneralTab.GetCode();
            GeneralTab.Init(((PanelsItem.ItemType)item.type).ToString(), item.config);
            HideDuplicateCheckbox.Checked = hide;
            if (!hide)
            {
                GeneralTab.SetCode(code);
            }

            // Only plain and variable labels get the text editor, which is loaded from item.value.
            if (item.type == PanelsItem.ItemType.label || item.type == PanelsItem.ItemType.textVariable)
            {
                PrgText.Visible = true;
                PrgText.SetCode(item.value);
                ConfigRowText.Visible = true;
            }
            else
            {
                PrgText.Visible = false;
                ConfigRowText.Visible = false;
            }

            // All style rows start hidden; the qualifier switch and the button case below turn on
            // the ones that apply.
            ConfigRowFont.Visible = false;
            ConfigRowColor.Visible = false;
            ConfigRowColor2.Visible = false;
            ConfigRowBG.Visible = false;
            ConfigRowTransparency.Visible = false;
            try
            {
                // The qualifier for labels is font, size, color1, transparency, color2, alignment.
                // For example "F,12,3,0,5,A" gives size 12, ColorControl1 3, transparency 0,
                // ColorControl2 5 and ColorControl3 0.
                string[] str = item.qualifier.Split(',');
                switch (item.type)
                {

                    // For a variable label, entry 3 goes only to ColorControl3, not to the
                    // transparency box.
                    case PanelsItem.ItemType.textVariable:
                        FontTypeDropDown.SelectedValue = str[0];
                        FontSizeTextBox.Text = str[1];
                        itemColor1 = Int16.Parse(str[2]);
                        ColorControl1.SetValue(Int16.Parse(str[2]));
                        ColorControl2.SetValue(Int16.Parse(str[4]));
                        ColorControl3.SetValue(Int16.Parse(str[3]));
                        itemColor2 = Int16.Parse(str[4]);
                        AlignmentDropDown.SelectedValue = str[5];
                        ConfigRowFont.Visible = true;
                        // Always true here, because this whole block runs only on the first
                        // request.
                        if (!IsPostBack)
                            OptimizeColors();
                        break;

                    case PanelsItem.ItemType.image:
                        ConfigRowBG.Visible = true;
                        BackgroundTextbox.Text = str[0];
                        break;
                    case PanelsItem.ItemType.label:
                        FontTypeDropDown.SelectedValue = str[0];
                        FontSizeTextBox.Text = str[1];
                        itemColor1 = Int16.Parse(str[2]);
                        ColorControl1.SetValue(Int16.Parse(str[2]));
                        TransperencyTextbox.Text = str[3];
                        ColorControl2.SetValue(Int16.Parse(str[4]));
                        ColorControl3.SetValue(Int16.Parse(str[3]));
                        itemColor2 = Int16.Parse(str[4]);
                        AlignmentDropDown.SelectedValue = str[5];
                        ConfigRowFont.Visible = true;
                        if (!IsPostBack)
                            OptimizeColors();
                        break;


                }
            }
            catch { }
            if (item.type == PanelsItem.ItemType.slider)
            {
                MinimumTextbox.Text = item.minimumValue.ToString();
                MaximumTextbox.Text = item.maximumValue.ToString();
                ConfigRowMinMax.Visible = true;
            }
            else
            {
                ConfigRowMinMax.Visible = false;
            }
            // Definition 0 hides the whole position row; a camera keeps the row but hides its
            // table, because save gives cameras a fixed size.
            if (item.definition == 0)
            {
                ConfigRowPosition.Visible = false;
            }
            else
            {
                ConfigRowPosition.Visible = true;
                if (item.type != PanelsItem.ItemType.camera)
                {
                    LeftTextbox.Text = item.position.left.ToString();
                    TopTextbox.Text = item.position.top.ToString();
                    HeightTextbox.Text = item.position.height.ToString();
                    WidthTextbox.Text = item.position.witdh.ToString();
                    DisplayCheckbox.Checked = item.display;
                }
                else
                {
                    PositionTable.Visible = false;
                }
            }
            if (item.type == PanelsItem.ItemType.camera || item.type == PanelsItem.ItemType.refreshPicture || item.type == PanelsItem.ItemType.imageVariable)
            {
                ConfigRowLink.Visible = true;
                LinkActionTextbox.Text = item.link;
                // An empty qualifier leaves InitialTextbox at its markup default.
                if (item.qualifier.Length != 0)
                {
                    InitialTextbox.Text = item.qualifier;
                }
            }
            else
            {
                ConfigRowLink.Visible = false;
            }
            switch (item.type)
            {
                case PanelsItem.ItemType.button:
                    ConfigRowButtonMode.Visible = true;
                    ConfigRowColor.Visible = true;
                    ConfigRowColor2.Visible = true;
                    ConfigRowTransparency.Visible = true;
                    InitialTextbox.Visible = false;
                    // Display mode 1 selects the second drop-down entry and any other value
                    // selects the first; save writes the selected index back as the mode.
                    if (item.displayMode != 1)
                    {
                        ButtonModeDropDown.SelectedIndex = 0;
                    }
                    else
                    {
                        ButtonModeDropDown.SelectedIndex = 1;
                    }
                    break;

                case PanelsItem.ItemType.label:

                    // Labels leave the button-mode row at its markup visibility.
                    break;

                default:
                    ConfigRowButtonMode.Visible = false;
                    break;

            }
        }

        // Runs on every request, postbacks included, so the master menu and keypad buttons are
        // built each time.
        HouseMenu.Text = ((MasterPages_Config)(this.Master)).GetMasterHouseMenu(3);



        ArrayList list = Keypad.SetButtonsList(3);
        EnableKeyPad = ((MasterPages_Config)(this.Master)).AddButtons(list);

    }



    /// <summary>
    /// Titles are set in PreRender on every request, so they apply no matter which rows Load made
    /// visible. The drop-downs are indexed directly, so the markup must supply at least two button
    /// modes, four label types and two alignments.
    /// </summary>
    protected void Page_PreRender(object sender, EventArgs e)
    {
        GeneralTab.Title = (string)GetGlobalResourceObject("Resource", "CONFIG_TAB_GENERAL");
        PrgText.Title = (string)GetGlobalResourceObject("Resource", "CONFIG_TEXT");
        ConfigRowText.Title = (string)GetGlobalResourceObject("Resource", "CONFIG_TEXT");
        ConfigRowFont.Title = (string)GetGlobalResourceObject("Resource", "CONFIG_FONT");
        ConfigRowTransparency.Title = (string)GetGlobalResourceObject("Resource", "TRANSPARENCY");
        ConfigRowBG.Title = (string)GetGlobalResourceObject("Resource", "BACKGROUND");
        ConfigRowMinMax.Title = (string)GetGlobalResourceObject("Resource", "MIN_MAX");
        ConfigRowPosition.Title = (string)GetGlobalResourceObject("Resource", "CONFIG_POSITION");
        ConfigRowLeft.Title = (string)GetGlobalResourceObject("Resource", "LEFT");
        ConfigRowTop.Title = (string)GetGlobalResourceObject("Resource", "TOP");
        ConfigRowHeight.Title = (string)GetGlobalResourceObject("Resource", "HEIGHT");
        ConfigRowWidth.Title = (string)GetGlobalResourceObject("Resource", "WIDTH");
        ConfigRowDisplay.Title = (string)GetGlobalResourceObject("Resource", "DISPLAY");
        ConfigRowLink.Title = (string)GetGlobalResourceObject("Resource", "LINK");
        ConfigRowButtonMode.Title = (string)GetGlobalResourceObject("Resource", "CONFIG_PANEL_BUTTON_TYPE");
        ButtonModeDropDown.Items[0].Text = (string)GetGlobalResourceObject("Resource", "CONFIG_PANEL_BUTTON_TYPE_CHOICE_BUTTON");
        ButtonModeDropDown.Items[1].Text = (string)GetGlobalResourceObject("Resource", "CONFIG_PANEL_BUTTON_TYPE_CHOICE_LINK");
        LabelType.Title = (string)GetGlobalResourceObject("Resource", "CONFIG_PANEL_LABEL_TYPE");
        LabelTypeDropDown.Items[0].Text = (string)GetGlobalResourceObject("Resource", "CONFIG_PANEL_LABEL_TYPE_CHOICE_MODE");
        LabelTypeDropDown.Items[1].Text = (string)GetGlobalResourceObject("Resource", "CONFIG_PANEL_LABEL_TYPE_CHOICE_TEXT");
        LabelTypeDropDown.Items[2].Text = (string)GetGlobalResourceObject("Resource", "CONFIG_PANEL_LABEL_TYPE_CHOICE_AGE");
        LabelTypeDropDown.Items[3].Text = (string)GetGlobalResourceObject("Resource", "CONFIG_PANEL_LABEL_TYPE_CHOICE_COUNTDOWN");
        AlignmentDropDown.Items[0].Text = (string)GetGlobalResourceObject("Resource", "CONFIG_PANEL_ALIGNMENT_CHOICE_CENTER");
        AlignmentDropDown.Items[1].Text = (string)GetGlobalResourceObject("Resource", "CONFIG_PANEL_ALIGNMENT_CHOICE_LEFT");
    }

    /// <summary>
    /// Passes the sub-row control to the item, which draws its own type-specific settings into it.
    /// </summary>
    protected void OnSpecialitemSetting(object s, UserControls_Config_ConfigSubRowControl c)
    {
        item.DrawSpecialItemSetting(c);
    }

    protected void OnSaveButtonClick(object sender, EventArgs e)
    {
        item.config = GeneralTab.GetValue();
        item.name = GeneralTab.GetName();
        item.room = GeneralTab.GetLocation();
        item.value = PrgText.GetCode();
        item.icon = GeneralTab.GetIcon();
        item.panelColor = GeneralTab.GetColor();
        // Int32.Parse needs numeric text in every position and min/max box, even those hidden for
        // this item type, or it throws FormatException before anything is saved.
        item.position.top = Int32.Parse(TopTextbox.Text);
        item.position.left = Int32.Parse(LeftTextbox.Text);
        item.position.height = Int32.Parse(HeightTextbox.Text);
        item.position.witdh = Int32.Parse(WidthTextbox.Text);
        item.position.hidden = !DisplayCheckbox.Checked;
        item.minimumValue = Int32.Parse(MinimumTextbox.Text);
        item.maximumValue = Int32.Parse(MaximumTextbox.Text);
        if (item.type == PanelsItem.ItemType.label)
        {
            // Builds the qualifier in the same order that Page_Load splits it, but takes entry 3
            // from the transparency box, not from ColorControl3.
            item.qualifier = FontTypeDropDown.SelectedValue + "," + FontSizeTextBox.Text
                + "," + ColorControl1.GetValue() + "," + TransperencyTextbox.Text + "," + ColorControl2.GetValue() + "," + AlignmentDropDown.SelectedValue;
        }
        else if (item.type == PanelsItem.ItemType.image)
        {
            ((PanelsItemImage)item).qualifier = BackgroundTextbox.Text;
        }


        // A variable label writes the transparency box into entry 3, although Page_Load loads that
        // entry only into ColorControl3.
        if (item.type == PanelsItem.ItemType.textVariable)
        {
            item.qualifier = FontTypeDropDown.SelectedValue + "," + FontSizeTextBox.Text
                + "," + ColorControl1.GetValue() + "," + TransperencyTextbox.Text + "," + ColorControl2.GetValue() + "," + AlignmentDropDown.SelectedValue;
        }
        if (((PanelsItem)item).type == PanelsItem.ItemType.camera || ((PanelsItem)item).type == PanelsItem.ItemType.refreshPicture)
        {
            // Camera and refresh-picture items always get a fixed 2000 by 1000 size and are
            // displayed, whatever was typed into the position boxes.
            item.position.witdh = 2000;
            item.position.height = 1000;
            item.display = true;
        }
        switch (item.type)
        {
            case PanelsItem.ItemType.camera:
            case PanelsItem.ItemType.refreshPicture:
            case PanelsItem.ItemType.imageVariable:
                // For these types the qualifier holds the initial text, replacing any font-style
                // string.
                item.qualifier = InitialTextbox.Text;
                break;

            case PanelsItem.ItemType.button:
                item.displayMode = ButtonModeDropDown.SelectedIndex;
                break;

        }


        HouseBase houseBase = new HouseBase();
        // With an index the item at that position is overwritten; without one the item is appended
        // to the block.
        if (Request.QueryString["ItemIndex"] != null)
        {
            houseBase.SavePanelItem(block, Int32.Parse(Request.QueryString["ItemIndex"].ToString()), item);
        }
        else
        {
            houseBase.AddPanelItem(block, item);
        }

        // The request's Mode and Color return to the panel as ViewMode and ViewColor, so the panel
        // reopens in the same view.
        Response.Redirect("~/Panels/Computer/Panel/ShowPanel.aspx?Block=" + block + "&ViewMode=" + Request.QueryString["Mode"] + "&ViewColor=" + Request.QueryString["Color"]);

    }

    protected void OnDeleteButtonClick(object sender, EventArgs e)
    {
        HouseBase houseBase = new HouseBase();
        // Requires ItemIndex, so Delete can only act on an existing item.
        houseBase.DeletePanelItem(block, Int32.Parse(Request.QueryString["ItemIndex"].ToString()));

        Response.Redirect("~/Panels/Computer/Panel/ShowPanel.aspx?Block=" + block + "&ViewMode=" + Request.QueryString["Mode"] + "&ViewColor=" + Request.QueryString["Color"]);
    }

    protected void OnReturnButtonClick(object sender, EventArgs e)
    {
        Response.Redirect("~/Panels/Computer/Panel/ShowPanel.aspx?Block=" + block + "&ViewMode=" + Request.QueryString["Mode"] + "&ViewColor=" + Request.QueryString["Color"]);
    }

    /// <summary>
    /// When the text and background colors match while ColorControl3 differs, the background takes
    /// ColorControl3's value. For example, with colors 2, 2 and 5, ColorControl2 becomes 5.
    /// </summary>
    protected void OptimizeColors()
    {

        if ((ColorControl1.GetValue() == ColorControl2.GetValue())
            && (ColorControl1.GetValue() != ColorControl3.GetValue()))
        {
            ColorControl2.SetValue(ColorControl3.GetValue());
        }
    }

    protected void UseLabelTransparent(object sender, EventArgs e)
    {

        // Matching text and background colors set the transparency to "0"; otherwise the box is
        // left unchanged.
        if ((ColorControl1.GetValue() == ColorControl2.GetValue()))
            TransperencyTextbox.Text = "0";
    }

}
