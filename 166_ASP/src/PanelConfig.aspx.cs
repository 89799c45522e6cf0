/*
 * Drives a page for choosing, creating and deleting panels and for browsing wallpapers for the
 * selected panel. The first load fills the panel and language lists and resets the wallpaper
 * index. Later postbacks keep the list contents and the index held in CurrentWallpaper. Each load
 * and each button or selection handler ends by calling UpdatePanelControls. That method shows one
 * of three layouts: nothing selected, the "New" entry, or an existing panel.
 */
using System;
using System.Configuration;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

public partial class Panels_Computer_Assistants_PanelData_PanelConfig : System.Web.UI.Page
{
  protected void Page_Load(object sender, EventArgs e)
  {
    Log.WriteLine("PanelConfigPage", System.Diagnostics.EventLogEntryType.Error);

    // Set on every load so the client script can find the list by its rendered id; if the script
    // returns false, the click does not post back.
    ButtonSelectPanel.OnClientClick = "return IsPanelSelected('" + ListBoxPanel.ClientID + "')";
    if (Page.IsPostBack == false)
    {
      // Only on first load: index 0 is the starting wallpaper, and later loads keep whatever value
      // the control already holds.
      CurrentWallpaper.Value = "0";
      LoadPanelData();
    }
    // This runs before any control event handler, and those handlers call it again after they
    // change the selection or the index.
    UpdatePanelControls();
  }

  protected void ListBoxPanel_SelectedIndexChanged(object sender, EventArgs e)
  {
    UpdatePanelControls();
  }

  void LoadPanelData()
  {
    ListBoxPanel.Items.Clear();
    foreach (string panelName in Panel.Panels)
    {
      ListBoxPanel.Items.Add(panelName);
    }
    if (ListBoxPanel.Items.Count > 0)
      ListBoxPanel.SelectedIndex = 0;

    ListBoxLanguage.Items.Clear();
    foreach (Language language in Localizer.Languages.Values)
    {
      ListBoxLanguage.Items.Add(language.Name);
      // The selection ends on the last language whose name equals its code; if none match, this
      // loop sets no selection.
      if (language.Name == language.Code)
        ListBoxLanguage.SelectedIndex = ListBoxLanguage.Items.Count - 1;
    }
  }

  protected void ButtonSelectPanelClicked(object sender, EventArgs e)
  {
    UpdatePanelControls();
  }

  protected void ButtonSelectWallpaperClicked(object sender, EventArgs e)
  {
    UpdatePanelControls();
  }

  protected void ButtonDeletePanelClicked(object sender, EventArgs e)
  {
    string name;
    if (ListBoxPanel.SelectedItem == null)
      return;

    name = ListBoxPanel.SelectedItem.Value;
    Panel.DeletePanel(name);
    // Reloading rebuilds the list from Panel.Panels and selects the first item if any remain.
    LoadPanelData();
    UpdatePanelControls();
  }

  protected void ButtonNextWallpaperClicked(object sender, EventArgs e)
  {
    int id;

    id = Convert.ToInt32(CurrentWallpaper.Value);

    // Wraps around: with 5 wallpapers, index 4 goes to 0, and any lower index rises by one.
    if (id < (Panel.NumberOfWallpapers-1))
    {
      id++;
    }
    else
    {
      id = 0;
    }
    CurrentWallpaper.Value = Convert.ToString(id);
    UpdatePanelControls();
  }

  protected void ButtonPrevWallpaperClicked(object sender, EventArgs e)
  {
    int id;
    id = Convert.ToInt32(CurrentWallpaper.Value);
    // Mirrors the next handler: with 5 wallpapers, index 0 wraps to 4.
    if (id > 0)
    {
      id--;
    }
    else
    {
      id = Panel.NumberOfWallpapers-1;
    }
    CurrentWallpaper.Value = Convert.ToString(id);
    UpdatePanelControls();
  }

  void UpdatePanelControls()
  {
    if (ListBoxPanel.SelectedItem == null)
    {
      tr_choosepanel.Visible = true;
      ButtonSelectPanel.Visible = false;
      ButtonDeletePanel.Visible = false;
      tr_description.Visible = false;
      tr_language.Visible = false;
      ImageWallpaperPrev.Visible = false;
      ImageWallpaper.Visible = false;
      ImageWallpaperNext.Visible = false;
      ButtonNext.Visible = false;
      ButtonPrev.Visible = false;
      ButtonSelectWallpaper.Visible = false;
      title.InnerText = "Panel Configuration";
    }
    else
    {
      // The entry named "New" shows the description and language rows but no wallpapers and no
      // delete button.
      if (ListBoxPanel.SelectedItem.Value == "New")
      {
        tr_choosepanel.Visible = false;
        ButtonSelectPanel.Visible = true;
        ButtonDeletePanel.Visible = false;
        tr_description.Visible = true;
        tr_language.Visible = true;
        ImageWallpaperPrev.Visible = false;
        ImageWallpaper.Visible = false;
        ImageWallpaperNext.Visible = false;
        ButtonNext.Visible = false;
        ButtonPrev.Visible = false;
        ButtonSelectWallpaper.Visible = false;
        title.InnerText = "New Panel";
       }
      else
      {
        Panel panel;

        // The panel is looked up by its name together with the session id, and its description
        // fills the text box.
        panel = (Panel)Panel.GetPanel(ListBoxPanel.SelectedItem.Value, Session.SessionID);

        tr_choosepanel.Visible = false;
        ButtonSelectPanel.Visible = true;
        ButtonDeletePanel.Visible = true;
        tr_description.Visible = true;
        tr_language.Visible = true;
        title.InnerText = "Select Panel";
        TextBoxDescription.Text = panel.Description;

        // The neighbour previews use the current index minus one and plus one, passed to
        // WallpaperPath as they are.
        ImageWallpaperPrev.ImageUrl = Panel.WallpaperPath(Convert.ToInt32(CurrentWallpaper.Value)-1);
        ImageWallpaperPrev.Visible = true;

        ImageWallpaper.ImageUrl = Panel.WallpaperPath(Convert.ToInt32(CurrentWallpaper.Value));
        ImageWallpaper.Visible = true;

        ImageWallpaperNext.ImageUrl = Panel.WallpaperPath(Convert.ToInt32(CurrentWallpaper.Value)+1);
        ImageWallpaperNext.Visible = true;

        ButtonNext.Visible = true;
        ButtonPrev.Visible = true;
        ButtonSelectWallpaper.Visible = true;
      }
    }
  }
}
