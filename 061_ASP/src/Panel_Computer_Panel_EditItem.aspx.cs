/*
 * An ASP.NET page for editing one panel or function item held in session state. On the first
 * request it shows the button view and calls Update. Update takes the panel named by the session's
 * selected index, or the session function otherwise, and hands it to FillAll. Dropdown change
 * handlers parse the selected colours and pass them to PageHandler to recolour the sample
 * controls. The title methods build icon markup and a description text from the same session
 * state.
 */
using System;
using System.IO;
using System.Web;
using System.Web.Security;
using System.Web.Services;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Serialization;
using LcdInterface;
using HouseBaseData;
using UserControls;
using UserControls_Config;
using UserControls_Computer;
using UserControls_Extender;
using UserControls_Dimmer;
using UserControls_Backup;
using UserControls_HC_Push;
using UserControls_Replacement;

public partial class Panels_Computer_Panel_EditItem : System.Web.UI.Page
{
    #region init-methods
    protected void Page_Init(object sender, EventArgs e)
    {
        // Page_Init runs before view state is loaded, so the culture items exist when a posted
        // selection is restored.
        DbSettings.FillDropDownWithCultures(ValueOnTextBoxLanguageDropDownList);
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // Filling only on the first request lets postbacks keep what the user entered instead of
        // refilling the controls.
        if (!IsPostBack)
        {
            this.MultiViewConfigurationMode.SetActiveView(this.ViewButton);
            Update();
        }
    }
    #endregion

    #region Button
    protected void ConfigColorModeDropDownListButton_SelectedIndexChanged(object sender, EventArgs e)
    {
        SetButtonColorsByDropDowns();
    }

    private void SetButtonColorsByDropDowns()
    {
        // Enum.Parse throws if a dropdown value is not a ButtonColor member name, so the list
        // values must match the enum names.
        ButtonColor Color = (ButtonColor)Enum.Parse(typeof(ButtonColor), ConfigColorModeDropDownList.SelectedValue);
        ButtonColor ReleasedColor = (ButtonColor)Enum.Parse(typeof(ButtonColor), ConfigReleasedColorModeDropDownList.SelectedValue);

        // The released colour comes first and the pressed colour second.
        PageHandler.SetButtonColors(ReleasedColor, Color, ButtonSample);
    }
    #endregion

    #region Lamp/Blink
    protected void ConfigOnColorModeDropDownList_SelectedIndexChanged(object sender, EventArgs e)
    {
        // Both lamp dropdowns share this method, so the sample always shows the current on and off
        // pair together.
        SetLampColorsByDropDowns();
    }

    private void SetLampColorsByDropDowns()
    {
        LampColor lampOffColor = (LampColor)Enum.Parse(typeof(LampColor), ConfigOffColorModeDropDownList.SelectedValue);
        LampColor lampOnColor = (LampColor)Enum.Parse(typeof(LampColor), ConfigOnColorModeDropDownList.SelectedValue);

        PageHandler.SetLampColors(lampOffColor, lampOnColor, ConfigSampleLampPressedButtonImage);
    }

    protected void ConfigOffColorModeDropDownList_SelectedIndexChanged(object sender, EventArgs e)
    {
        SetLampColorsByDropDowns();
    }
    protected void ConfigSampleLampPressedButtonImage_Click(object sender, ImageClickEventArgs e)
    {
        PageHandler.ConfigSampleLampPressedButtonImage_Click(ConfigSampleLampPressedButtonImage, ConfigSampleLampOnLabel);
    }
    #endregion

    #region general-methods
    public void Update()
    {
        PanelCollectionIndex panelCollectionIndex = null;
        ItemBase item;

        if (CurrentSession.SelectedItemType == (int)HouseBaseData.ItemType.Panel)
        {
            // panelCollectionIndex stays null for functions, and FillAll then receives null.
            panelCollectionIndex = CurrentSession.SelectedItem;
            item = ((Panel)CurrentSession.Panel.PanelCollection[panelCollectionIndex.PanelName]);
        }
        else
        {
            item = ((Function)CurrentSession.Function);
        }

        // The cast throws InvalidCastException if the selected item is not an Item.
        this.FillAll((Item)item, panelCollectionIndex);
    }
    #endregion

    #region page-data
    protected String GetPageTitle()
    {
        PanelCollectionIndex panelCollectionIndex = null;
        if (CurrentSession.SelectedItemType == (int)HouseBaseData.ItemType.Panel)
        {
            panelCollectionIndex = CurrentSession.SelectedItem;
        }

        ItemTypeFilename IconTypeData = (ItemTypeFilename)CurrentSession.SelectedItemTypeAsObject;
        String imgFilename = IconTypeData.GetRoute(panelCollectionIndex);
        String imgFullFilename = "../Images/Icons/" + imgFilename;

        // Functions use a fixed icon from ../Images instead of the routed icon under
        // ../Images/Icons.
        if (panelCollectionIndex == null)
        {
            imgFilename = "function.png";
            imgFullFilename = "../Images/" + imgFilename;
        }

        try
        {
            if (imgFilename.Length > 0 && File.Exists(Server.MapPath(imgFullFilename)))
            {
                using (System.Drawing.Image img = System.Drawing.Image.FromFile(Server.MapPath(imgFullFilename)))
                {
                    int height = img.Height;

                    int baseimgHeight = 20;
                    // The height is capped at 20px, so a 32px icon shows at 20px while a 16px icon
                    // stays 16px.
                    int imgHeight = height < baseimgHeight ? height : baseimgHeight;

                    return "<img src=\"" + imgFullFilename + "\" style=\"height: " + imgHeight.ToString() + "px\"/>";
                }
            }
        }
        catch (Exception) 
        {
            // Any failure while reading the image returns an empty string, but a missing file
            // falls through and returns a single space.
            return "";
        }

        return " ";
    }

    protected String GetPageTitleText()
    {
        PanelCollectionIndex panelCollectionIndex = null;
        ItemBase item;

        if (CurrentSession.SelectedItemType == (int)HouseBaseData.ItemType.Panel)
        {
            panelCollectionIndex = CurrentSession.SelectedItem;
            item = (Panel)CurrentSession.Panel.PanelCollection[panelCollectionIndex.PanelName];
        }
        else
        {
            item = ((Function)CurrentSession.Function);
        }

        // The item's name fills the placeholder in the localised DESCRIPTION_OF_ITEM format
        // string.
        return String.Format(Resources.Resource.DESCRIPTION_OF_ITEM, item.Name);
    }
    #endregion
}
