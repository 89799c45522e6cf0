using System;
using System.IO;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Enum;
using HouseBaseData.Panel;
using InterfacesAndClasses;

/// <summary>
/// ~/Panels/Computer/Panel/PopUpAssistedPanelEdit.aspx?Panel=&lt;panel&gt;&amp;guid=&lt;element&gt; (markup in Site/): the
/// assisted (easy mode) editor of a panel element, which the new-element pop-up (051) opens for an element made in easy
/// mode and ShowPanel (051) for an element saved so. Its page class stands nowhere in the tree; it is written from 051's
/// generated class (its rows, buttons and handlers) and the expert editor EditItem (061), whose names it writes: the
/// element's text, font and colours in its Style node, its symbol, and the command the chosen device and function give
/// (HBPanelNode.CreateCommandWithReturn: PrgClick and Pressed), with the choice kept in EasyMode_Helper/EasyMode_Function.
/// </summary>
public partial class Panels_Computer_Panel_PopUpAssistedPanelEdit : Visi2PageBase
{
    protected UserControls_Button ButtonSwitchtoProfi;
    protected UserControls_Button ButtonlargeSwitchToProfi;
    protected UserControls_Button ButtonDelete;
    protected UserControls_Button ButtonSave;
    protected UserControls_Button ButtonClose;
    protected TextBox TextBoxText;
    protected DropDownList DropDownTypes;
    protected DropDownList DropDownWho;
    protected DropDownList DropDownWhat;
    protected DropDownList FontTypeDropDown;
    protected TextBox FontSizeTextBox;
    protected UserControls_Config_ColorChooserControl ColorChooserFont;
    protected UserControls_Config_ColorChooserControl ColorChooserBackGround;
    protected UserControls_Config_ColorChooserControl ColorChooserPressedBackGround;
    protected UserControls_Config_ColorChooserControl ColorChooserPressedFont;
    protected UserControls_Config_IconChooserControl ImageChooser;
    protected UpdatePanel DropDownUpdatePanel;

    private HouseBaseAccess _hba;
    private HouseBaseAccess _hbaStyle;
    // The style names start with the element's type ("ButtonFontFace", "LabelFontFace").
    private string _type;

    protected void Page_Init(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("Panel_Prg", null);
        string panels = Path.Combine(Visi2Helper.HouseBasePath, "Panels", "PC_Web");
        string objects = Path.Combine(Inside(panels, Request.QueryString["Panel"]), "Objects");
        _hba = new HouseBaseAccess(Inside(objects, Request.QueryString["guid"]));
        _hbaStyle = new HouseBaseAccess(Path.Combine(_hba.HauseBasePath, "Style"));
        _type = _hba.ReadText("Type", "Button").Replace("\"", string.Empty);

        ColorChooserFont.Hba = _hbaStyle;
        ColorChooserFont.SaveName = _type + "FGColor";
        ColorChooserBackGround.Hba = _hbaStyle;
        ColorChooserBackGround.SaveName = _type + "BGColor";
        ColorChooserPressedBackGround.Hba = _hbaStyle;
        ColorChooserPressedBackGround.SaveName = "PressBGColor";
        ColorChooserPressedFont.Hba = _hbaStyle;
        ColorChooserPressedFont.SaveName = "PressFGColor";

        DropDownTypes.SelectedIndexChanged += (s, a) => FillWho(string.Empty, string.Empty);
        DropDownWho.SelectedIndexChanged += (s, a) => FillWhat(string.Empty);
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        if (IsPostBack)
        {
            return;
        }
        TextBoxText.Text = _hba.ReadText("Text", string.Empty).Trim('"');
        SelectValue(FontTypeDropDown, _hbaStyle.ReadText(_type + "FontFace", string.Empty));
        FontSizeTextBox.Text = _hbaStyle.ReadText(_type + "FontSize", string.Empty);
        ImageChooser.Picture = _hba.ReadText("Picture", string.Empty).Trim('"');

        string helper = _hba.ReadText("EasyMode_Helper", string.Empty);
        DropDownTypes.Items.Clear();
        foreach (HouseBaseType type in new HBPanelNodeButton(_hba.HauseBasePath).UsedHouseBaseTypes.Distinct())
        {
            DropDownTypes.Items.Add(new ListItem(type == HouseBaseType.None ? string.Empty : type.ToString("G"), type.ToString("G")));
            // The chosen device's type is the one whose folder holds it.
            if (type != HouseBaseType.None && helper.Length > 0 && DropDownTypes.SelectedIndex == 0
                && Directory.Exists(Path.Combine(HBNode.GetNodePath(type), helper)))
            {
                DropDownTypes.SelectedIndex = DropDownTypes.Items.Count - 1;
            }
        }
        FillWho(helper, _hba.ReadText("EasyMode_Function", string.Empty));
    }

    /// <summary>
    /// The devices of the chosen type, then their functions.
    /// </summary>
    private void FillWho(string who, string what)
    {
        DropDownWho.Items.Clear();
        DropDownWho.Items.Add(new ListItem(string.Empty, string.Empty));
        string path = TypePath();
        if (path.Length > 0)
        {
            DropDownWho.Items.AddRange(ScriptHelper.GetDirsFromLocation(path, "*"));
        }
        SelectValue(DropDownWho, who);
        FillWhat(what);
    }

    private void FillWhat(string what)
    {
        DropDownWhat.Items.Clear();
        if (DropDownWho.SelectedValue.Length > 0)
        {
            var element = new HBPanelNodeButton(_hba.HauseBasePath);
            var device = new HBNode(Path.Combine(TypePath(), DropDownWho.SelectedValue));
            ListItem[] commands = element.GetCommandsForType(device);
            DropDownWhat.Items.AddRange(commands.Length > 0 ? commands : element.GetCommandsForType((HouseBaseType)System.Enum.Parse(typeof(HouseBaseType), DropDownTypes.SelectedValue)));
        }
        SelectValue(DropDownWhat, what);
    }

    private string TypePath()
    {
        if (string.IsNullOrEmpty(DropDownTypes.SelectedValue) || DropDownTypes.SelectedValue == HouseBaseType.None.ToString("G"))
        {
            return string.Empty;
        }
        return HBNode.GetNodePath((HouseBaseType)System.Enum.Parse(typeof(HouseBaseType), DropDownTypes.SelectedValue));
    }

    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        _hba.WriteText("Text", "\"" + TextBoxText.Text + "\"");
        _hbaStyle.WriteText(_type + "FontFace", FontTypeDropDown.SelectedValue);
        _hbaStyle.WriteText(_type + "FontSize", FontSizeTextBox.Text);
        ColorChooserFont.Save();
        ColorChooserBackGround.Save();
        ColorChooserPressedBackGround.Save();
        ColorChooserPressedFont.Save();
        new HBPanelNodeButton(_hba.HauseBasePath).Symbol = ImageChooser.IconTextBox.Text;

        string who = DropDownWho.SelectedValue;
        string what = DropDownWhat.SelectedValue;
        _hba.WriteText("EasyMode_Helper", who);
        _hba.WriteText("EasyMode_Function", what);
        if (who.Length > 0 && what.Length > 0)
        {
            string command;
            string pressed;
            HBPanelNode.CreateCommandWithReturn(who, what.Replace("%speed%", "0"), out command, out pressed);
            _hba.WriteText("PrgClick", command);
            _hba.WriteText("Pressed", pressed.Length > 0 ? pressed : "false");
        }
        ScriptManager.RegisterStartupScript(this, GetType(), "saved", "parent.hideContentBlocked();parent.hideMainPopUp();parent.location.reload();", true);
    }

    protected void ButtonDelete_OnClick(object sender, EventArgs e)
    {
        IOAccess.DirectoryDelete(_hba.HauseBasePath, true);
        ScriptManager.RegisterStartupScript(this, GetType(), "deleted", "parent.hideContentBlocked();parent.hideMainPopUp();parent.location.reload();", true);
    }

    /// <summary>
    /// The element leaves easy mode and opens in the expert editor, as the new-element pop-up opens an expert element.
    /// </summary>
    protected void ButtonGotoProfiMode(object sender, EventArgs e)
    {
        _hba.WriteText("EasyMode", false.ToString());
        string panel = Request.QueryString["Panel"];
        string url = ResolveUrl("~/Panels/Computer/Panel/EditItem.aspx?ObjectType=Objects&Panel=" + panel + "&guid=" + Request.QueryString["guid"]
            + "&BackAds=~/Panels/Computer/Panel/ShowPanel.aspx?Panel=" + panel + "&PrgMode=1");
        ScriptManager.RegisterStartupScript(this, GetType(), "profi", "parent.location.href = '" + HttpUtility.JavaScriptStringEncode(url) + "';", true);
    }

    private static void SelectValue(DropDownList list, string value)
    {
        ListItem item = list.Items.FindByValue(value);
        if (item != null)
        {
            list.ClearSelection();
            item.Selected = true;
        }
    }

    /// <summary>
    /// The folder of that name in the folder; a name that leads out of it is refused.
    /// </summary>
    private static string Inside(string folder, string name)
    {
        string root = Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar);
        string full = Path.GetFullPath(Path.Combine(folder, name ?? string.Empty)).TrimEnd(Path.DirectorySeparatorChar);
        if (!full.StartsWith(root + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase))
        {
            throw new HttpException(400, "Invalid panel or element.");
        }
        return full;
    }
}
