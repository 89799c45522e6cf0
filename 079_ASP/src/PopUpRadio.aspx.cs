/*
 * Shows a popup for one radio entry, taken from the application-wide media store and picked by the
 * query string "id". Page_Load reads the entry, the search pattern and an optional column width.
 * It then removes the buttons that the entry's state or the user's rights rule out, and fills the
 * entry display. Each button handler works on the store through the fields Page_Load set, and on
 * success registers a script that asks the parent window to post back.
 */
using System;
using System.Collections;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;

public partial class Panels_Computer_Media_PopUpRadio : Visi2PageBase
{
    private Visi2Helper _visi2Helper;

    private MediaAccess _mediaAccess;
    private RadioEntry _radioEntry;
    private SearchPattern _searchPattern;

    protected void Page_Load(object sender, EventArgs e)
    {
        _visi2Helper = new Visi2Helper(Request);

        // The store lives in application state, so every request shares the same instance.
        if (Application["MediaStoreList"] != null)
        {
            _mediaAccess = (MediaAccess)Application["MediaStoreList"];
        }

        // With no store or no id, Page_Load stops here, leaving the entry and pattern unset.
        if ((_mediaAccess == null) || String.IsNullOrEmpty(Request.QueryString["id"]))
        {
            return;
        }

        string id = Request.QueryString["id"];
        _radioEntry = _mediaAccess.GetRadioEntryById(id);

        string pattern = Request.QueryString["pattern"];
        _searchPattern = new SearchPattern(pattern);

        // Zero is passed to Populate when width is absent or not an integer: "width=abc" leaves 0,
        // while "width=240" gives 240.
        int columnWidth = 0;
        int parsedWidth;

        if (!String.IsNullOrEmpty(Request.QueryString["width"]) &&
            Int32.TryParse(Request.QueryString["width"], out parsedWidth))
        {
            columnWidth = parsedWidth;
        }

        if (_radioEntry == null)
        {
            return;
        }

        // Remove is kept only for favorites searches, because the list to remove from is read from
        // the pattern's keyword.
        if (_searchPattern.SearchBy != SearchByEnum.RadioFavorites)
        {
            divbuttons.Controls.Remove(ButtonRemove);
        }

        // Update and Delete need a loaded entry that has an import entry, while Edit URL needs
        // only a loaded entry.
        if ((!_radioEntry.IsLoaded) || (_radioEntry.ImportEntry == null))
        {
            divbuttons.Controls.Remove(ButtonUpdate);
            divbuttons.Controls.Remove(ButtonDelete);
        }
        if (!_radioEntry.IsLoaded)
        {
            divbuttons.Controls.Remove(ButtonEditURL);
        }

        mediaentry.Populate(_mediaAccess, _radioEntry, columnWidth);
        mediaentry.DisableClicks = true;

        // Without the favorites right, both Add and Remove go, even if Remove survived the earlier
        // check.
        if (!SecurityHelper.HasRight("MediaAudio_EditRadioFavorites", null))
        {
            divbuttons.Controls.Remove(ButtonAdd);
            divbuttons.Controls.Remove(ButtonRemove);
        }

        // The stream URL is JavaScript-encoded so that quotes in it cannot end the script's string
        // literal.
        ButtonEditURL.OnClientClick = "renameStreamUrl(this, '" + HttpUtility.JavaScriptStringEncode(_radioEntry.StreamUrl) + "'); return false;";
        ButtonDelete.OnClientClick = "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_RESETRADIO_STATION) + "'); return false;";
    }

    private void InitFavoritesList()
    {
        // Builds a blank first item, then the panel's current list if the store has it, then the
        // other lists, then the "*new*" item. With current "Jazz" and lists [Rock, Jazz], the
        // order is "", Jazz, Rock, new.
        ListBoxFavorites.Items.Clear();

        ListItem listItem = new ListItem(String.Empty, String.Empty);
        ListBoxFavorites.Items.Add(listItem);

        string currentFavList = _visi2Helper.GetPanelParameter("MediaRadioFavorite", String.Empty);
        ArrayList favList = (ArrayList)_mediaAccess.GetRadioFavoritesLists();

        if (favList.Contains(currentFavList))
        {
            // Adding a bare string uses it as both text and value.
            ListBoxFavorites.Items.Add(currentFavList);
        }

        foreach (string favName in favList)
        {
            if (favName == currentFavList) continue;

            listItem = new ListItem(favName, favName);
            ListBoxFavorites.Items.Add(listItem);
        }

        ListBoxFavorites.Items.Add(new ListItem(Resources.Resource.POPUP_RADIO_CHOICE_NEW_LIST, "*new*"));
    }

    protected void ButtonPlayClicked(object sender, EventArgs e)
    {
        // Hands the entry id to the parent window's mediaEntryMainClick.
        ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, "parent.mediaEntryMainClick('" + _radioEntry.Id + "', this);", true);
    }

    protected void ButtonAddClicked(object sender, EventArgs e)
    {
        InitFavoritesList();

        // Clearing the style attribute drops whatever inline style the favorites section had, such
        // as a hidden state.
        divfavorites.Attributes["style"] = String.Empty;
    }

    protected void ButtonRemoveClicked(object sender, EventArgs e)
    {
        // For a favorites search, the keyword is the name of the list being shown.
        string currentFavList = _searchPattern.SearchKeyword;

        try
        {
            if (String.IsNullOrEmpty(currentFavList))
            {
                return;
            }

            _mediaAccess.RemoveRadioEntryFromList(_radioEntry, currentFavList);

            DoPostBack();
        }
        catch (Exception ex)
        {
            throw new Exception(Resources.Resource.POPUP_RADIO_MSG_ERROR_REMOVE_ENTRY_FROM_FAVOTRITES + "'" + currentFavList + "'", ex);
        }
    }

    protected void ListBoxFavorites_SelectedIndexChanged(object sender, EventArgs e)
    {
        string selectedList = ListBoxFavorites.SelectedValue;

        try
        {
            if (String.IsNullOrEmpty(selectedList))
            {
                return;
            }

            // The "*new*" item adds nothing to the store; it only starts the client-side newList
            // script with the ButtonNewList element.
            if (selectedList == "*new*")
            {
                ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, "newList(document.getElementById('" + ButtonNewList.ClientID + "'));", true);
                return;
            }

            // Any other non-empty value is a list name, and the entry is added to it.
            _mediaAccess.AddRadioEntryToList(_radioEntry, selectedList);

            DoPostBack();
        }
        catch (Exception ex)
        {
            throw new Exception(Resources.Resource.POPUP_RADIO_MSG_ERROR_FAVORITES_CREATE + "'" + selectedList + "'", ex);
        }
    }

    protected void ButtonUpdateClicked(object sender, EventArgs e)
    {
        _mediaAccess.ReImportRadioEntry(_radioEntry);
        DoPostBack();
    }

    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        _mediaAccess.DeleteRadioEntry(_radioEntry);
        DoPostBack();
    }

    protected void ButtonEditURLClicked(object sender, EventArgs e)
    {
        if(String.IsNullOrEmpty(StreamURL.Value))
        {
            ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.INVALID_URL) + "');", true);
            return;
        }
        
        _mediaAccess.ChangeRadioStreamURL(_radioEntry, StreamURL.Value);

        DoPostBack();
    }

    protected void ButtonCreateNewListClicked(object sender, EventArgs e)
    {
        if (String.IsNullOrEmpty(NewList.Value))
        {
            ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, "altavioAlert('" + Visi2Helper.UrlEncode(Resources.Resource.MSG_ERR_NAME_CANNOT_BE_EMPTY) + "');", true);
            return;
        }

        string listName = NewList.Value;

        // An existing list is reused. Otherwise, the name returned by CreateNewRadioFavorite is
        // the one the entry is added to.
        if (!_mediaAccess.IsRadioFavoriteListExisting(listName))
        {
            listName = _mediaAccess.CreateNewRadioFavorite(listName);
        }
        
        _mediaAccess.AddRadioEntryToList(_radioEntry, listName);

        DoPostBack();
    }

    /// <summary>
    /// Every successful change ends here, so the parent window posts back and shows the new state.
    /// </summary>
    private void DoPostBack()
    {
        ScriptManager.RegisterStartupScript(this, GetType(), String.Empty, "parent.manualPostBack();", true);
    }
}
