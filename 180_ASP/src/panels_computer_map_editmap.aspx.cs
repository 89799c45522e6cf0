/*
 * Code-behind for a page that edits one map entry, reached through the Map property, which reads
 * and writes the inherited EntryInEdit. OnLoad copies the entry into the form controls only when
 * the map id differs from the one recorded in ViewState, so edits made on the page survive
 * postbacks for the same map. The button handlers push form values back through Map.Reload, or
 * move image files in the folder from GetMapPath() and update the matching database row with SQL
 * text. OnPreRender runs both upload handlers, so a file chosen in an upload control is stored
 * when that handler runs.
 */
using System;
using Base;
using System.Globalization;
using System.Web.UI;
using System.Web.UI.WebControls;
using InterfacesAndClasses;

public partial class Panels_Computer_Map_EditMap : PanelsComputerMap
{
    /// <summary>
    /// The getter casts EntryInEdit on every access, so EntryInEdit must hold a Map for any handler
    /// on this page to work.
    /// </summary>
    private Map Map
    {
        get { return (Map)EntryInEdit; }
        set { EntryInEdit = value; }
    }

    /// <summary>
    /// Turns a value into text with the invariant culture and doubles each single quote, so it can
    /// sit inside a quoted SQL literal. For example, O'Hare becomes O''Hare.
    /// </summary>
    private static String SqlEscape(Object value)
    {
        return Convert.ToString(value, CultureInfo.InvariantCulture).Replace("'", "''");
    }

    /// <summary>
    /// Strips the leading dot from the extension and accepts only these four exact spellings.
    /// "photo.jpg" yields "jpg", while "photo.Jpg", "photo.jpeg" or a name with no extension yield
    /// null. The case is kept, so both map.jpg and map.JPG can end up on disk.
    /// </summary>
    private static String GetImageExtension(String fileName)
    {
        String extension = System.IO.Path.GetExtension(fileName).TrimStart('.');
        switch (extension)
        {
            case "jpg":
            case "JPG":
            case "png":
            case "PNG":
                return extension;
            default:
                return null;
        }
    }

    private void NameChanged(String name)
    {
        TextBoxEntryName.Text = name;
    }

    private void NumberChanged(Int32 number)
    {
        TextBoxIndex.Text = number.ToString();
    }

    /// <summary>
    /// Both upload handlers get null arguments, which they never read. A file waiting in either
    /// upload control is therefore saved whatever triggered the postback. If the upload button's
    /// own click handler also ran, the same file is written again under the same name.
    /// </summary>
    protected void OnPreRender(Object sender, EventArgs e)
    {
        ButtonUploadStockwerkMapClicked(null, null);
        ButtonUploadOverviewMapClicked(null, null);
    }

    protected void Page_Load(Object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Maps each Summarizer value to its language-string key. A value with no case here returns the
    /// empty string.
    /// </summary>
    protected string GetSummarizerString(Summarizer summarizer)
    {
        String summarizerString = "";
        switch (summarizer)
        {
            case Summarizer.Count:
                summarizerString = GetLanguageString("SUMMARIZER_NUMBER_OF_ELEMENTS_WITH_LOW_STATE");
                break;
            case Summarizer.FailureRate:
                summarizerString = GetLanguageString("SUMMARIZER_FAILURE_RATE");
                break;
            case Summarizer.Gateway:
                summarizerString = GetLanguageString("GATEWAY_STATE");
                break;
            case Summarizer.Hardware:
                summarizerString = GetLanguageString("HARDWARE_STATE");
                break;
            case Summarizer.Operation:
                summarizerString = GetLanguageString("OPERATION_STATE");
                break;
            case Summarizer.Power:
                summarizerString = GetLanguageString("POWER_STATE");
                break;
        }
        return summarizerString;
    }

    /// <summary>
    /// The success message is added once DeleteEntry returns, before navigating back. No check of
    /// the outcome is made here.
    /// </summary>
    protected void ButtonDeleteClicked(Object sender, EventArgs e)
    {
        Host.EntryHandling.DeleteEntry(Map);
        Host.AddOutput(
            GetLanguageString("SYSTEM_SUCCESS"),
            HtmlExtensions.Success,
            true);
        Cookies.NavigateBackAndForceLinkClick();
    }

    protected void ButtonBackClicked(Object sender, EventArgs e)
    {
        Cookies.NavigateBackAndForceLinkClick();
    }

    /// <summary>
    /// Parses each form field separately and collects every parse failure as its own error message,
    /// so three bad fields produce three messages. Only when all fields parse is Map.Reload called.
    /// The entry is locked by id for the whole method.
    /// </summary>
    protected void ButtonSaveClicked(Object sender, EventArgs e)
    {
        // These modes and link ids are read before any parsing and passed to Reload unchanged.
        // That is how the values listed in the warning below keep their stored values.
        String oldName = Map.Name;
        InterfacesAndClasses.OverviewMapMode overviewMapMode = Map.OverviewMapMode;
        InterfacesAndClasses.BackgroundImageChoiceMode backgroundImageChoiceMode = Map.BackgroundImageChoiceMode;
        InterfacesAndClasses.FrameUserInterfaceContainerMode frameUserInterfaceContainerMode = Map.FrameUserInterfaceContainerMode;
        String oldLink1MapGUID = Map.Link1Map;
        String oldLink1ButtonGUID = Map.Link1Button;

        // Locked here and released by UnlockById at the end. Every parse failure is caught in
        // place rather than thrown, so a bad field still reaches the unlock. The unlock reads the
        // id from tmpMap, the instance captured right after locking.
        Map.Host.QueryServerScriptsHandling.LockById(Map.Id);
        var tmpMap = Map;

        Boolean wasError = false;

        Int32 newOffsetX = 0;
        try
        {
            // A blank or whitespace-only offset means 0 and is not an error. Otherwise the
            // untrimmed text is converted, which accepts surrounding spaces: " 5 " gives 5, while
            // "5a" triggers the error message.
            if (!String.IsNullOrEmpty(TextBoxOffsetX.Text.Trim()))
                newOffsetX = Convert.ToInt32(TextBoxOffsetX.Text);
        }
        catch
        {
            wasError = true;
            Host.AddOutput(
                GetLanguageString("CONFIG_MSG_ERROR_DATA_MUST_BE_NUMERIC_DOT"),
                HtmlExtensions.Error,
                true);
        }

        Int32 newOffsetY = 0;
        try
        {
            if (!String.IsNullOrEmpty(TextBoxOffsetY.Text.Trim()))
                newOffsetY = Convert.ToInt32(TextBoxOffsetY.Text);
        }
        catch
        {
            wasError = true;
            Host.AddOutput(
               GetLanguageString("CONFIG_MSG_ERROR_DATA_MUST_BE_NUMERIC_DOT"),
               HtmlExtensions.Error,
               true);
        }

        Int32 newIndex = 0;
        try
        {
            // Unlike the offsets, the index has no blank check. An empty box fails conversion and
            // counts as an error.
            newIndex = Convert.ToInt32(TextBoxIndex.Text);
        }
        catch
        {
            wasError = true;
            Host.AddOutput(
                GetLanguageString("CONFIG_MSG_ERROR_DATA_MUST_BE_NUMERIC_DOT"),
                HtmlExtensions.Error,
                true);
        }

        Int32 newViewTypeChoice = 0;
        try
        {
            // When nothing is selected, SelectedValue is the empty string, which fails
            // Convert.ToInt32 and is reported as a numeric-data error.
            newViewTypeChoice = Convert.ToInt32(ListBoxViewMode.SelectedValue);
        }
        catch
        {
            wasError = true;
            Host.AddOutput(
                GetLanguageString("CONFIG_MSG_ERROR_DATA_MUST_BE_NUMERIC_DOT"),
                HtmlExtensions.Error,
                true);
        }

        // The three checkboxes are stored as 1 when checked and 0 otherwise, matching the integer
        // fields that FillDataAndGui tests against 1.
        Int32 newStockwerkMapDoNotInvert = 0;
        if (CheckBoxStockwerkMapDoNotInvert.Checked)
            newStockwerkMapDoNotInvert = 1;

        Int32 newStockwerkMapDoNotChangeTransparency = 0;
        if (CheckBoxStockwerkMapDoNotChangeTransparency.Checked)
            newStockwerkMapDoNotChangeTransparency = 1;

        Int32 newStockwerkMapDontFlip = 0;
        if (CheckBoxStockwerkMapDontFlip.Checked)
            newStockwerkMapDontFlip = 1;

        Int32 newBackgroundOpacity = 0;
        try
        {
            if (!String.IsNullOrEmpty(TextBoxBackgroundOpacity.Text.Trim()))
                newBackgroundOpacity = Convert.ToInt32(TextBoxBackgroundOpacity.Text);
        }
        catch
        {
            wasError = true;
            Host.AddOutput(
               GetLanguageString("CONFIG_MSG_ERROR_DATA_MUST_BE_NUMERIC_DOT"),
               HtmlExtensions.Error,
               true);
        }

        Int32 newZoomMode = 0;
        try
        {
            newZoomMode = Convert.ToInt32(ListBoxZoomMode.SelectedValue);
        }
        catch
        {
            wasError = true;
            Host.AddOutput(
                GetLanguageString("CONFIG_MSG_ERROR_DATA_MUST_BE_NUMERIC_DOT"),
                HtmlExtensions.Error,
                true);
        }

        //===
        String newStockwerkMapGoogleAddress = TextBoxGoogleAddress.Text;
        String newStockwerkMapGoogleZoom = ListBoxGoogleZoom.SelectedValue;
        String newStockwerkMapGoogleImageSize = ListBoxGoogleImageSize.SelectedValue;
        //===
        // WARNING: the following parameters  
        // can not be changed this way  
        // and will be silently ignored
        // --> OverviewMapMode
        // --> BackgroundImageChoiceMode
        // --> FrameUserInterfaceContainerMode
        // --> Link1Map
        // --> Link1Button
        //===

        if (!wasError)
        try
        {
            // The refresh interval is converted inline, so a non-numeric or blank value fails
            // inside this try and reports the same numeric-data message. Reload is skipped when an
            // earlier field failed to parse.
            Map.Reload(
                TextBoxEntryName.Text,
                TextBoxDescription.Text,
                TextBoxLongDescription.Text,
                newOffsetX,
                newOffsetY,
                newIndex,
                Convert.ToInt32(TextBoxRefreshInMs.Text),
                CheckBoxDisableForMobile.Checked,
                CheckBoxDisableForDesktop.Checked,
                CheckBoxVisible.Checked,
                newStockwerkMapDoNotInvert,
                newStockwerkMapDoNotChangeTransparency,
                newStockwerkMapDontFlip,
                newBackgroundOpacity,
                overviewMapMode,
                backgroundImageChoiceMode,
                frameUserInterfaceContainerMode,
                newZoomMode,
                oldLink1MapGUID,
                oldLink1ButtonGUID,
                newViewTypeChoice,
                newStockwerkMapGoogleAddress,
                newStockwerkMapGoogleZoom,
                newStockwerkMapGoogleImageSize);
        }
        catch
        {
            wasError = true;
            Host.AddOutput(
                GetLanguageString("CONFIG_MSG_ERROR_DATA_MUST_BE_NUMERIC_DOT"),
                HtmlExtensions.Error,
                true);
        }
        // The success message appears only when neither a field parse nor Reload failed. In every
        // case the lock is released afterwards.
        if (!wasError)
            Host.AddOutput(
                GetLanguageString("SYSTEM_SUCCESS"),
                HtmlExtensions.Success,
                true);
        Host.QueryServerScriptsHandling.UnlockById(tmpMap.Id);
    }

    protected void ButtonUploadStockwerkMapClicked(Object sender, EventArgs e)
    {
        // Only the file and the preview are updated here; no database row is written. An
        // unsupported extension returns without any message.
        if (StockwerkMapUpload.HasFile)
        {
            String extension = GetImageExtension(StockwerkMapUpload.FileName);
            if (extension == null)
                return;

            // The physical file is written as map.<ext> under GetMapPath(), replacing an earlier
            // upload with the same extension. The preview uses the same name under
            // GetMapPathWeb().
            String path = String.Format("{0}/map.{1}", GetMapPath(), extension);
            StockwerkMapUpload.SaveAs(path);

            path = String.Format("{0}/map.{1}", GetMapPathWeb(), extension);
            ImgStockwerkMap.Attributes["src"] = path;
            ImgStockwerkMap.Style["display"] = "block";
        }
    }

    protected void ButtonDeleteStockwerkMapClicked(Object sender, EventArgs e)
    {
        //1)
        String[] files = SearchFiles();
        // The pattern "map.*" matches names that start with "map.", such as map.jpg and map.PNG,
        // but not overview.map.png. Overview images therefore survive this delete.
        foreach (var file in files)
            System.IO.File.Delete(file);

        //2)
        Map.Host.DB.ExecuteNonQuery(
            @"UPDATE altavioMapContainer 
                SET StockwerkMapGUID = NULL, 
                    StockwerkMapPath = NULL
                WHERE GUID = '" + SqlEscape(Map.Id) + @"'");

        //3)
        Map.Reload();
        ImgStockwerkMap.Style["display"] = "none";
    }

    /// <summary>
    /// Tree depopulation comes first; then the image info and, once per map, the field values and
    /// finally the area checkbox are filled.
    /// </summary>
    protected void OnLoad(Object sender, EventArgs e)
    {
        Host.HouseExplorer.DepopulateTree();
        FillDivStockwerkMapInfoAndImage();
        // ViewState["EditMapFilledId"] holds the id of the map last copied into the controls. On
        // the first request it is null, so Equals is false and the fields are filled. A postback
        // for the same map skips the refill and keeps the user's edits, while a different map id
        // refills them.
        String mapId = Convert.ToString(Map.Id);
        if (!mapId.Equals(ViewState["EditMapFilledId"]))
        {
            FillDataAndGui();
            PopulateAreaVisibiltyCheckBox();
            ViewState["EditMapFilledId"] = mapId;
        }
    }

    private void PopulateAreaVisibiltyCheckBox()
    {
        var tmpMap = Map;
        // This runs after FillDataAndGui, so it overrides whatever the OverviewMapMode switch
        // there set on CheckBoxIgnoreArea.
        CheckBoxIgnoreArea.Checked = tmpMap.IgnoreArea;
    }

    private String[] SearchFiles()
    {
        // Lists every file in the map folder whose name begins with "map.". It is used only by the
        // background-image delete.
        String path = GetMapPath();
        return System.IO.Directory.GetFiles(path, "map.*");
    }

    private void FillDivStockwerkMapInfoAndImage()
    {
        var tmpMap = Map;
        // Only the part before the first comma selects the case: "1,abc" gives "1". An empty value
        // splits into one empty token, which matches no case and leaves the label and image as
        // they are.
        String[] backgroundImageChoice = tmpMap.BackgroundImageChoice.Split(',');
        switch (backgroundImageChoice[0])
        {
            // 0 = no background image, pdf style background
            // 1 = local background image
            // 2 = Background image linked to Google Maps
            case "0":
                LabelUploadStockwerkMap.Text = "";
                ImgStockwerkMap.Attributes["src"] = "../../../images/empty_map.gif";
                break;
            case "1":
                LabelUploadStockwerkMap.Text = "";
                // Server.MapPath turns the stored web path into a disk path. The size is read only
                // when that file exists; otherwise the no_image placeholder is shown.
                if (System.IO.File.Exists(Server.MapPath(tmpMap.StockwerkMapPath)))
                {
                    Int32 width = 0;
                    Int32 height = 0;
                    Graphics.Dimensions(Server.MapPath(tmpMap.StockwerkMapPath), out width, out height);
                    // The language string is formatted with the GUID as {0}, the width as {1} and
                    // the height as {2}.
                    DivStockwerkMapInfo.InnerHtml = String.Format(GetLanguageString("CONFIG_MAP_FILE_IS_AVAILABLE"), tmpMap.StockwerkMapGUID, width, height);
                    ImgStockwerkMap.Attributes["src"] = "../../" + tmpMap.StockwerkMapPath;
                }
                else
                {
                    ImgStockwerkMap.Attributes["src"] = "../../../images/no_image.gif";
                }
                break;
            case "2":
                LabelUploadStockwerkMap.Text = "";
                ImgStockwerkMap.Attributes["src"] = "StockwerkMapGoogle.ashx?" + tmpMap.Id;
                break;
        }

        // The overview choice has no case "2", so a value of 2 or anything else unlisted leaves
        // the overview image unchanged.
        String[] overviewMapChoice = tmpMap.OverviewMap.Split(',');
        switch (overviewMapChoice[0])
        {
            case "0":
                LabelUploadOverviewMap.Text = "";
                ImgOverviewMap.Attributes["src"] = "../../../images/empty_map.gif";
                break;
            case "1":
                LabelUploadOverviewMap.Text = "";
                if (System.IO.File.Exists(Server.MapPath(tmpMap.OverviewMapPath)))
                {
                    Int32 width = 0;
                    Int32 height = 0;
                    Graphics.Dimensions(Server.MapPath(tmpMap.OverviewMapPath), out width, out height);
                    DivOverviewMapInfo.InnerHtml = String.Format(GetLanguageString("CONFIG_MAP_FILE_IS_AVAILABLE"), tmpMap.OverviewMapGUID, width, height);
                    ImgOverviewMap.Attributes["src"] = "../../" + tmpMap.OverviewMapPath;
                }
                else
                {
                    ImgOverviewMap.Attributes["src"] = "../../../images/no_image.gif";
                }
                break;
        }      
    }

    private String[] SearchFilesOverview()
    {
        String path = GetMapPath();
        // Matches overview.map.<ext> only. The staging file overview.upload.<ext> is not found by
        // this search.
        return System.IO.Directory.GetFiles(path, "overview.map.*");
    }

    /// <summary>
    /// The upload is first saved under overview.upload.&lt;ext&gt;. It is renamed to
    /// overview.map.&lt;ext&gt; and recorded in the DB only when the mode is offOverviewMapImage;
    /// in any other mode the file stays as overview.upload.&lt;ext&gt;. An existing
    /// overview.map.&lt;ext&gt; is replaced.
    /// </summary>
    protected void ButtonUploadOverviewMapClicked(Object sender, EventArgs e)
    {
        if (OverviewMapUpload.HasFile)
        {
            String extension = GetImageExtension(OverviewMapUpload.FileName);
            if (extension == null)
                return;

            String path = String.Format("{0}/overview.upload.{1}", GetMapPath(), extension);

            OverviewMapUpload.SaveAs(path);

            // Checked after SaveAs, so the rename and database update happen only once the staged
            // file is on disk.
            if (System.IO.File.Exists(path))
            {
                if (Map.OverviewMapMode == OverviewMapMode.offOverviewMapImage)
                {
                    String file = String.Format("{0}/overview.map.{1}", GetMapPath(), extension);
                    if (System.IO.File.Exists(file))
                        System.IO.File.Delete(file);
                    System.IO.File.Move(path, file);

                    // The path written to OverviewMapPath is built from the overview file name on
                    // the web path.
                    path = String.Format("{0}/overview.map.{1}", GetMapPathWeb(), extension);

                    // OverviewMapGUID is set to the map's own Id, and OverviewMapPath to the web
                    // path built just above.
                    Host.DB.ExecuteNonQuery(
                        @"UPDATE altavioMapContainer 
                            SET OverviewMapGUID = '" + SqlEscape(Map.Id) + @"', 
                                OverviewMapPath = '" + SqlEscape(path) + @"'
                            WHERE GUID = '" + SqlEscape(Map.Id) + @"'");

                }
            }
        }
    }

    protected void ButtonDeleteOverviewMapClicked(Object sender, EventArgs e)
    {
        // Deletes every overview.map.* file. Any overview.upload.* file left by an upload in
        // another mode stays in the folder.
        String[] files = SearchFilesOverview();
        foreach (var file in files)
            System.IO.File.Delete(file);

        // Clears both overview columns for this map's row, then calls Map.Reload() with no
        // arguments and resets the preview to the empty-map image.
        Map.Host.DB.ExecuteNonQuery(
            @"UPDATE altavioMapContainer 
                SET OverviewMapGUID = NULL, 
                    OverviewMapPath = NULL
                WHERE GUID = '" + SqlEscape(Map.Id) + "'");

        Map.Reload();
        ImgOverviewMap.Attributes["src"] = "../../../images/empty_map.gif";
    }

    /// <summary>
    /// This method rebuilds the zoom list and adds the view-mode item only when it is missing, so
    /// calling it twice does not duplicate the entries.
    /// </summary>
    private void FillDataAndGui()
    {
        var tmpMap = Map;
        // Plain values are copied straight from the entry into the text boxes and checkboxes;
        // numbers use their default ToString form.
        TextBoxEntryName.Text = tmpMap.Name;
        TextBoxDescription.Text = tmpMap.Description;
        TextBoxIndex.Text = tmpMap.Index.ToString();
        TextBoxLongDescription.Text = tmpMap.LongDescription;
        TextBoxOffsetX.Text = tmpMap.OffsetX.ToString();
        TextBoxOffsetY.Text = tmpMap.OffsetY.ToString();
        TextBoxRefreshInMs.Text = tmpMap.RefreshInMs.ToString();
        CheckBoxDisableForMobile.Checked = tmpMap.DisableForMobile;
        CheckBoxDisableForDesktop.Checked = tmpMap.DisableForDesktop;
        CheckBoxVisible.Checked = tmpMap.Visible;
        // Builds the viewer link from the admin root URL, this map's Id and its GuiFather's Id.
        // For example, ids A and B give "<root>/visi/frames/index.aspx?mapid=A&storeyid=B".
        TextBoxLink.Text = String.Format(
            "{0}/visi/frames/index.aspx?mapid={1}&storeyid={2}",
            Base.CommonMethodsAndValues.GetAdminServerRootUrl(),
            tmpMap.Id,
            tmpMap.GuiFather.Id);            

        //===
        if (tmpMap.StockwerkMapDoNotInvert == 1)
            CheckBoxStockwerkMapDoNotInvert.Checked = true;

        // Like the check just above, these only set a checkbox to true when the stored value is 1.
        // Any other value leaves the checkbox in its current state.
        if (tmpMap.StockwerkMapDoNotChangeTransparency == 1)
            CheckBoxStockwerkMapDoNotChangeTransparency.Checked = true;

        if (tmpMap.StockwerkMapDontFlip == 1)
            CheckBoxStockwerkMapDontFlip.Checked = true;

        TextBoxBackgroundOpacity.Text = tmpMap.BackgroundOpacity.ToString();

        //===
        // 0 = unzoomed
        // 1 = zooomed to 65%
        // 2 = zoom to an Object
        ListBoxZoomMode.Items.Clear();
        ListItem zoomModeChoice01 = new ListItem(GetLanguageString("CONFIG_MAP_ZOOM_CHOICE_UNZOOMED"), "0");
        zoomModeChoice01.Attributes["title"] = GetLanguageString("CONFIG_MAP_ZOOM_CHOICE_UNZOOMED_DESC");
        ListBoxZoomMode.Items.Add(zoomModeChoice01);

        ListItem zoomModeChoice02 = new ListItem(GetLanguageString("CONFIG_MAP_ZOOM_CHOICE_ZOOMED"), "1");
        zoomModeChoice02.Attributes["title"] = GetLanguageString("CONFIG_MAP_ZOOM_CHOICE_ZOOMED_DESC");
        ListBoxZoomMode.Items.Add(zoomModeChoice02);

        ListItem zoomModeChoice03 = new ListItem(GetLanguageString("CONFIG_MAP_ZOOM_CHOICE_OBJECT"), "2");
        zoomModeChoice03.Attributes["title"] = GetLanguageString("CONFIG_MAP_ZOOM_CHOICE_OBJECT_DESC");
        ListBoxZoomMode.Items.Add(zoomModeChoice03);
        // The list was just rebuilt with the values "0", "1" and "2", so the stored ZoomMode is
        // selected by its text form, for example 1 becomes "1".
        ListBoxZoomMode.SelectedValue = tmpMap.ZoomMode.ToString();

        //===
        // 0 = no background image, pdf style background
        // 1 = local background image
        // 2 = Background image linked to Google Maps
        String[] split = tmpMap.BackgroundImageChoice.Split(',');
        // Unlike the string switch in FillDivStockwerkMapInfoAndImage, this converts the first
        // token to an int, so a non-numeric token fails here. A number other than 0–2 leaves the
        // three rows' visibility as it was.
        int choice = Convert.ToInt32(split[0]);

        // Sets row visibility per choice. Choice 0 hides all three rows, 1 shows the image and
        // upload rows, and 2 shows the image and Google rows.
        switch (choice)
        {
            case 0: //0 = no background image, pdf style background
                tr_backgroundimage.Visible = false;
                tr_backgroundimage_upload.Visible = false;
                tr_backgroundimage_google.Visible = false;
                break;
            case 1: //1 = local background image
                tr_backgroundimage.Visible = true;
                tr_backgroundimage_upload.Visible = true;
                tr_backgroundimage_google.Visible = false;
                break;
            case 2: //2 = Background image linked to Google Maps
                tr_backgroundimage.Visible = true;
                tr_backgroundimage_upload.Visible = false;
                tr_backgroundimage_google.Visible = true;
                break;
        }

        //zoom-related
        if (tr_zoom.Visible == true)
        {
            // The zoom value passed is the one just selected from tmpMap.ZoomMode, so it normally
            // equals the stored value. For example, ZoomMode 1 reloads with 1 and every other
            // field as stored. ZoomMode 2 skips this reload.
            if (tmpMap.ZoomMode != 2)
            {
                tmpMap.Reload(
                    tmpMap.Name,
                    tmpMap.Description,
                    tmpMap.LongDescription,
                    tmpMap.OffsetX,
                    tmpMap.OffsetY,
                    tmpMap.Index,
                    tmpMap.RefreshInMs,
                    tmpMap.DisableForMobile,
                    tmpMap.DisableForDesktop,
                    tmpMap.Visible,
                    tmpMap.StockwerkMapDoNotInvert,
                    tmpMap.StockwerkMapDoNotChangeTransparency,
                    tmpMap.StockwerkMapDontFlip,
                    tmpMap.BackgroundOpacity,
                    tmpMap.OverviewMapMode,
                    tmpMap.BackgroundImageChoiceMode,
                    tmpMap.FrameUserInterfaceContainerMode,
                    Int32.Parse(ListBoxZoomMode.SelectedValue),
                    tmpMap.Link1Map,
                    tmpMap.Link1Button,
                    tmpMap.ViewTypeChoice,
                    tmpMap.StockwerkMapGoogleAddress,
                    tmpMap.StockwerkMapGoogleZoom,
                    tmpMap.StockwerkMapGoogleImageSize);
            }
        }

        //===
        // 0 = local background image
        ListItem backgroundImageChoiceModeLocal = new ListItem(GetLanguageString("CONFIG_MAP_BACKGROUND_PANEL_CHOICE_LOCAL"), "0");
        backgroundImageChoiceModeLocal.Attributes["title"] = GetLanguageString("CONFIG_MAP_BACKGROUND_PANEL_CHOICE_LOCAL_DESC");
        // FindByValue guards the add, so running FillDataAndGui again for another map does not
        // duplicate the "0" item.
        if (ListBoxViewMode.Items.FindByValue("0") == null)
            ListBoxViewMode.Items.Add(backgroundImageChoiceModeLocal);

        // Derives three checkboxes from the mode. DoNotInvert is set for the four WithoutInvert
        // modes and DoNotChangeTransparency for the four modes naming Transparency. IgnoreArea is
        // set only for onOverviewMapImageWithoutAreas. A mode not listed leaves all three
        // unchanged.
        switch (tmpMap.OverviewMapMode)
        {
            case OverviewMapMode.offOverviewMapImage:
                CheckBoxIgnoreArea.Checked = false;
                CheckBoxOverviewMapDoNotInvert.Checked = false;
                CheckBoxOverviewMapDoNotChangeTransparency.Checked = false;
                break;
            case OverviewMapMode.onOverviewMapImage:
                CheckBoxIgnoreArea.Checked = false;
                CheckBoxOverviewMapDoNotInvert.Checked = false;
                CheckBoxOverviewMapDoNotChangeTransparency.Checked = false;
                break;
            case OverviewMapMode.offOverviewMapImageWithoutAreas:
                CheckBoxIgnoreArea.Checked = false;
                CheckBoxOverviewMapDoNotInvert.Checked = false;
                CheckBoxOverviewMapDoNotChangeTransparency.Checked = false;
                break;
            case OverviewMapMode.onOverviewMapImageWithoutAreas:
                // This value for CheckBoxIgnoreArea is replaced in OnLoad by
                // PopulateAreaVisibiltyCheckBox, which reads tmpMap.IgnoreArea.
                CheckBoxIgnoreArea.Checked = true;
                CheckBoxOverviewMapDoNotInvert.Checked = false;
                CheckBoxOverviewMapDoNotChangeTransparency.Checked = false;
                break;
            case OverviewMapMode.offOverviewMapImageWithoutInvert:
                CheckBoxIgnoreArea.Checked = false;
                CheckBoxOverviewMapDoNotInvert.Checked = true;
                CheckBoxOverviewMapDoNotChangeTransparency.Checked = false;
                break;
            case OverviewMapMode.onOverviewMapImageWithoutInvert:
                CheckBoxIgnoreArea.Checked = false;
                CheckBoxOverviewMapDoNotInvert.Checked = true;
                CheckBoxOverviewMapDoNotChangeTransparency.Checked = false;
                break;
            case OverviewMapMode.offOverviewMapImageWithoutTransparency:
                CheckBoxIgnoreArea.Checked = false;
                CheckBoxOverviewMapDoNotInvert.Checked = false;
                CheckBoxOverviewMapDoNotChangeTransparency.Checked = true;
                break;
            case OverviewMapMode.onOverviewMapImageWithoutTransparency:
                CheckBoxIgnoreArea.Checked = false;
                CheckBoxOverviewMapDoNotInvert.Checked = false;
                CheckBoxOverviewMapDoNotChangeTransparency.Checked = true;
                break;
            case OverviewMapMode.offOverviewMapImageWithoutInvertAndTransparency:
                CheckBoxIgnoreArea.Checked = false;
                CheckBoxOverviewMapDoNotInvert.Checked = true;
                CheckBoxOverviewMapDoNotChangeTransparency.Checked = true;
                break;
            case OverviewMapMode.onOverviewMapImageWithoutInvertAndTransparency:
                CheckBoxIgnoreArea.Checked = false;
                CheckBoxOverviewMapDoNotInvert.Checked = true;
                CheckBoxOverviewMapDoNotChangeTransparency.Checked = true;
                break;
        }

        // Copies the overview image's left and top into DivArea's margins with "px" removed, so
        // "120px" becomes "120". DivImgOverviewMap must carry both styles, since the values are
        // used directly.
        DivArea.Style["margin-left"] = DivImgOverviewMap.Style["left"].Replace("px", "");
        DivArea.Style["margin-top"] = DivImgOverviewMap.Style["top"].Replace("px", "");
    }

    protected void ButtonGoogleApplyClicked(Object sender, EventArgs e)
    {
        Map tmpMap = Map;

        // Keeps every stored value and takes only the last three arguments, address, zoom and
        // image size, from the Google controls. This applies without the other form fields or the
        // lock that ButtonSaveClicked uses.
        tmpMap.Reload(
           tmpMap.Name,
           tmpMap.Description,
           tmpMap.LongDescription,
           tmpMap.OffsetX,
           tmpMap.OffsetY,
           tmpMap.Index,
           tmpMap.RefreshInMs,
           tmpMap.DisableForMobile,
           tmpMap.DisableForDesktop,
           tmpMap.Visible,
           tmpMap.StockwerkMapDoNotInvert,
           tmpMap.StockwerkMapDoNotChangeTransparency,
           tmpMap.StockwerkMapDontFlip,
           tmpMap.BackgroundOpacity,
           tmpMap.OverviewMapMode,
           tmpMap.BackgroundImageChoiceMode,
           tmpMap.FrameUserInterfaceContainerMode,
           tmpMap.ZoomMode,
           tmpMap.Link1Map,
           tmpMap.Link1Button,
           tmpMap.ViewTypeChoice,
           TextBoxGoogleAddress.Text,
           ListBoxGoogleZoom.SelectedValue,
           ListBoxGoogleImageSize.SelectedValue);

        // Repeats the overview preview logic of FillDivStockwerkMapInfoAndImage, reading
        // OverviewMap from Map after the reload.
        String[] overviewMapChoice = Map.OverviewMap.Split(',');
        switch (overviewMapChoice[0])
        {
            case "0":
                LabelUploadOverviewMap.Text = "";
                ImgOverviewMap.Attributes["src"] = "../../../images/empty_map.gif";
                break;
            case "1":
                LabelUploadOverviewMap.Text = "";
                if (System.IO.File.Exists(Server.MapPath(tmpMap.OverviewMapPath)))
                {
                    int width = 0;
                    int height = 0;
                    Graphics.Dimensions(Server.MapPath(tmpMap.OverviewMapPath), out width, out height);
                    DivOverviewMapInfo.InnerHtml = String.Format(GetLanguageString("CONFIG_MAP_FILE_IS_AVAILABLE"), tmpMap.OverviewMapGUID, width, height);

                    ImgOverviewMap.Attributes["src"] = "../../" + tmpMap.OverviewMapPath;
                }
                else
                {
                    ImgOverviewMap.Attributes["src"] = "../../../images/no_image.gif";
                }
                break;
        }
        // After this button, the background preview always points at StockwerkMapGoogle.ashx with
        // the map's Id, whatever BackgroundImageChoice holds.
        ImgStockwerkMap.Attributes["src"] = "StockwerkMapGoogle.ashx?" + tmpMap.Id;
    }
}
