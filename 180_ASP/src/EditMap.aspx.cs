/*
 * Code-behind for the page that edits one map entry, stored as a folder under the house base
 * "Maps" directory and chosen by the "Map" query value. Page_Init checks the folder, opens a
 * HouseBaseAccess and an HBMap on it, and fills the view-mode, zoom and Google list boxes. On
 * first load, Page_Load copies stored settings and image details into the controls through
 * InitMap. The button handlers write control values back, upload or download a floor image, or
 * upload an overview image under "Maps\_Overview". They set older images aside under timestamped
 * names, drop derived PNGs and write a new MapGuid, or delete the whole map folder.
 */
using System;
using System.Collections.Generic;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.IO;
using InterfacesAndClasses2;
using InterfacesAndClasses;
using System.Drawing;
using System.IO.Compression;
using HouseBaseData;

public partial class Panels_Computer_Map_EditMap : Visi2PageBase
{
    /// <summary>
    /// One instance shared by all requests. Its numbers only fill the "Random" query parameter of
    /// image URLs, so the browser requests a newly uploaded picture instead of showing a cached
    /// one.
    /// </summary>
    private static Random _random = new Random();

    /// <summary>
    /// Key/value text store rooted at this map's folder. It is created in Page_Init, so every load
    /// and save handler depends on Page_Init having run first.
    /// </summary>
    private HouseBaseAccess hba;
    /// <summary>
    /// The same map folder opened through HBMap, which holds the visibility flags and the refresh
    /// interval.
    /// </summary>
    private HouseBaseData.Maps.HBMap _hbMap;
    /// <summary>
    /// The DivArea style as written in the markup. It is captured before InitMap appends position
    /// values, so each InitMap call starts from this base instead of stacking rectangles.
    /// </summary>
    private string _areaStyle;


    protected void Page_Init(object sender, EventArgs e)
    {
        // The decoded name is combined into a path and must stay inside the Maps folder. A name
        // that resolves elsewhere gets the same not-found error as an empty name.
        string mapName = Visi2Helper.UrlDecode(Request.QueryString["Map"]);
        string mapPath = Path.Combine(Visi2Helper.HouseBasePath, "Maps", mapName);
        if (string.IsNullOrEmpty(mapName) || !IOAccess.IsPathWithinDirectory(Path.Combine(Visi2Helper.HouseBasePath, "Maps"), mapPath))
            throw new DirectoryNotFoundException("Map '" + mapName + "' existiert nicht!");
        hba = new HouseBaseAccess(mapPath);
        _hbMap = new HouseBaseData.Maps.HBMap(mapPath);
        // The folder must also exist as a map before any control is filled.
        if (string.IsNullOrEmpty(mapName) || !_hbMap.Exists())
            throw new DirectoryNotFoundException("Map '" + mapName + "' existiert nicht!");

        // These list boxes are filled in Init on every request, before posted values are applied,
        // so a posted selection can be matched against their items.
        InitViewMode();
        InitZoomMode();
        InitGoogleMap();
        // Read after the Init helpers run and before InitMap changes the style.
        _areaStyle = DivArea.Attributes["style"];
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(this.Page, this.Session);
        // The edit right is checked on every request, postbacks included, before any handler can
        // write.
        SecurityHelper.CheckRight(HouseBaseData.Enum.TopLevelCategories.Building, HouseBaseData.Enum.UserRightCategory.Edit);
        // On postback the controls keep the user's posted values. Reloading from storage here
        // would overwrite those edits before ButtonSaveClicked reads them.
        if (!IsPostBack)
        {
            InitMap();
        }

        // The script is appended to any client-click code from the markup. The trailing "return
        // false" stops the click from posting back by itself, so any postback is left to
        // altavioConfirm.
        ButtonDeleteStockwerkMap.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_IMAGE) + "'); return false;";
        ButtonDeleteOverviewMap.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_IMAGE) + "'); return false;";
        ButtonDelete.OnClientClick += "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_MAP) + "'); return false;";

        tr_map_view_type.Visible = false;
    }

    private void InitMap()
    {
        // The checkboxes named "Disable..." and "Visible" show the negation of the stored flags,
        // and ButtonSaveClicked negates them again when saving.
        TextBoxEntryName.Text = hba.EntryName;

        TextBoxDescription.Text = hba.ReadText("Description", string.Empty);
        TextBoxLongDescription.Text = hba.ReadText("LongDescription", string.Empty);
        CheckBoxVisible.Checked = !_hbMap.IsHidden;
        CheckBoxDisableForMobile.Checked = !_hbMap.DisplayOnMobile;
        CheckBoxDisableForDesktop.Checked = !_hbMap.DisplayOnDesktop;
        TextBoxIndex.Text = hba.ReadText("Index", string.Empty);

        TextBoxOffsetX.Text = hba.ReadIntegerText("OffsetX", 0) + string.Empty;
        TextBoxOffsetY.Text = hba.ReadIntegerText("OffsetY", 0) + string.Empty;

        // A stored 500 is shown as 1000, and a missing value is shown as 10000. ButtonSaveClicked
        // applies the same 1000 ms floor.
        int refreshInMs = hba.ReadIntegerText("RefreshInMs", 10000);
        if (refreshInMs < 1000)
            refreshInMs = 1000;
        TextBoxRefreshInMs.Text = refreshInMs + string.Empty;


        CheckBoxStockwerkMapDontFlip.Checked = hba.ReadBooleanText("DontFlip", "false");
        CheckBoxStockwerkMapDoNotInvert.Checked = hba.ReadBooleanText("DontInvert", "false");
        CheckBoxStockwerkMapDoNotChangeTransparency.Checked = hba.ReadBooleanText("DontChangeTransparency", "false");
        TextBoxBackgroundOpacity.Text = hba.ReadIntegerText("BackgroundOpacity", 30) + string.Empty;

        string pathName = string.Empty;
        // If both exist, the PNG is used and the JPG is ignored.
        if (File.Exists(hba.HauseBasePath + "\\map.png"))
            pathName = hba.HauseBasePath + "\\map.png";
        else if (File.Exists(hba.HauseBasePath + "\\map.jpg"))
            pathName = hba.HauseBasePath + "\\map.jpg";
        if (!string.IsNullOrEmpty(pathName))
        {
            try
            {
                ImgStockwerkMap.Style["display"] = string.Empty;
                ImgStockwerkMap.Style["border"] = "1px solid";
                // Served through Picture.aspx by full path. The random number changes the URL on
                // each load.
                ImgStockwerkMap.Src = "/Visi2/_Library/Picture.aspx?File=" + Visi2Helper.UrlEncode(pathName) + "&Random=" + _random.Next();
                // The image is loaded only to read its pixel size. Backslashes become the platform
                // separator so the path also resolves off Windows.
                System.Drawing.Image img = System.Drawing.Image.FromFile(pathName.Replace('\\', Path.DirectorySeparatorChar));
                DivStockwerkMapInfo.InnerText = System.IO.Path.GetFileName(pathName);
                // Ratio of displayed width to real width. For example, 800 px shown of a 1600 px
                // image gives 0.5, which "{0:0%}" prints as "50%".
                float zoom = ((float)ImgStockwerkMap.Width) / ((float)img.Size.Width);
                DivStockwerkMapInfo.InnerText += string.Format(" ({0},  "+Resources.Resource.ORIGINAL_SIZE+":  {1} x {2})", string.Format("{0:0%}", zoom), img.Size.Width, img.Size.Height);
                // Disposing releases the lock that Image.FromFile keeps on the file, so a later
                // upload can move it aside.
                img.Dispose();
                ButtonDeleteStockwerkMap.Attributes["style"] = string.Empty;
            }
            catch (Exception)
            {
                // Any failure while reading the image, such as an unreadable file, replaces the
                // info text with the could-not-load message.
                DivStockwerkMapInfo.InnerText = Resources.Resource.CONFIG_MAP_MSG_ERROR_MAP_COULD_NOT_BE_LOADED;
            }
        }
        else
        {
            DivStockwerkMapInfo.InnerText = Resources.Resource.CONFIG_MAP_MSG_ERROR_MAP_COULD_NOT_BE_FOUND;
            ButtonDeleteStockwerkMap.Attributes["style"] = "display:none";
        }

        // Path of the shared overview image, or empty when there is none.
        string overviewPath = MapHelper.GetOverviewMap();
        if (!string.IsNullOrEmpty(overviewPath))
        {
            try
            {
                // Only the size is needed here. The image is disposed at once so the file is not
                // kept locked.
                System.Drawing.Image img = System.Drawing.Image.FromFile(overviewPath);
                int width = img.Size.Width;
                int height = img.Size.Height;
                img.Dispose();

                ImgOverviewMap.Style["display"] = string.Empty;
                ImgOverviewMap.Src = "/Visi2/_Library/Picture.aspx?File=" + Visi2Helper.UrlEncode(overviewPath) + "&Random=" + _random.Next();
                // The overview is shown at double size. The info text below hard-codes "200%" to
                // match.
                ImgOverviewMap.Width = width * 2;
                ImgOverviewMap.Height = height * 2;
                DivOverviewMapInfo.InnerText = System.IO.Path.GetFileName(overviewPath);
                DivOverviewMapInfo.InnerText += string.Format(" (200%, "+Resources.Resource.ORIGINAL_SIZE+": {0} x {1})", width, height);
                // The wrapper gets the displayed width and relative positioning, so DivArea's
                // left/top values are measured from the image's corner.
                DivImgOverviewMap.Attributes["style"] = "width:" + ImgOverviewMap.Width + "px;";
                DivImgOverviewMap.Attributes["style"] += "border:1px solid;";
                DivImgOverviewMap.Attributes["style"] += "position:relative;";
                ButtonDeleteOverviewMap.Attributes["style"] = string.Empty;

                // The rectangle stored for this map's entry name is placed as a box over the
                // overview image.
                Rectangle rectangle = MapHelper.LoadMapArea(hba.EntryName, true);
                DivArea.Attributes["style"] = _areaStyle;
                if (!rectangle.IsEmpty)
                {
                    DivArea.Attributes["style"] += "left:" + rectangle.X + "px;top:" + rectangle.Y + "px;width:" + rectangle.Width + "px;height:" + rectangle.Height + "px;";
                }
                else
                {
                    // With no stored area, "ignore area" is checked and a hidden 20x20 box is put
                    // at the top-left corner.
                    CheckBoxIgnoreArea.Checked = true;
                    DivArea.Attributes["style"] += "left:0px;top:0px;width:20px;height:20px;";
                    DivArea.Attributes["style"] += "display:none;";
                }
            }
            catch (Exception)
            {
                DivOverviewMapInfo.InnerText = Resources.Resource.CONFIG_MAP_MSG_ERROR_MAP_COULD_NOT_BE_LOADED;
            }
        }
        else
        {
            DivOverviewMapInfo.InnerText = Resources.Resource.CONFIG_MAP_MSG_ERROR_MAP_COULD_NOT_BE_FOUND;
            ButtonDeleteOverviewMap.Attributes["style"] = "display:none";
            CheckBoxIgnoreArea.Checked = true;
        }

        // Overview flags live in the fixed "_Overview" folder, not in this map's folder. Every
        // map's edit page reads and writes the same values.
        HouseBaseAccess overviewHBA = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Maps", "_Overview"));
        CheckBoxOverviewMapDoNotInvert.Checked = overviewHBA.ReadBooleanText("DontInvert", "false");
        CheckBoxOverviewMapDoNotChangeTransparency.Checked = overviewHBA.ReadBooleanText("DontChangeTransparency", "false");

        // The back link is shown exactly as given in the query string.
        TextBoxLink.Text = Request.QueryString["back"];

        // Without the "Maps_Delete" right, the delete button is taken out of its parent's controls
        // so it is not rendered.
        if (!SecurityHelper.HasRight("Maps_Delete", null))
        {
            ButtonDelete.Parent.Controls.Remove(ButtonDelete);
        }

        // Pressing Enter in the form triggers the save button.
        form.DefaultButton = ButtonSave.GetImageButton().UniqueID;
    }

    /// <summary>
    /// The view mode always starts at "Map", whatever value is stored. The change handler is called
    /// directly so the dependent rows get their visibility.
    /// </summary>
    private void InitViewMode()
    {
        ListBoxViewMode.Items.Add(new ListItem(Resources.Resource.CONFIG_MAP_CHOICE_SIMPLE_VIEW, "Simple"));
        ListBoxViewMode.Items.Add(new ListItem(Resources.Resource.CONFIG_MAP_CHOICE_BLUEPRINT_VIEW, "Map"));
        ListBoxViewMode.SelectedValue = "Map";
        ListBoxViewMode_OnSelectedIndexChanged(ListBoxViewMode, EventArgs.Empty);
    }

    private void InitZoomMode()
    {
        ListBoxZoomMode.Items.Add(new ListItem(Resources.Resource.CONFIG_MAP_CHOICE_FIT_WIDTH, "WidthOnly"));
        ListBoxZoomMode.Items.Add(new ListItem(Resources.Resource.CONFIG_MAP_CHOICE_FIT_HEIGHT, "HeightOnly"));
        ListBoxZoomMode.Items.Add(new ListItem(Resources.Resource.CONFIG_MAP_CHOICE_FIT_WIDTH_HEIGHT, "Both"));
        ListBoxZoomMode.Items.Add(new ListItem(Resources.Resource.CONFIG_MAP_CHOICE_DISABLE_ZOOM, "Off"));
        // The stored "ZoomMode" must be one of the four values above. ASP.NET list controls throw
        // when SelectedValue is set to a value that is not among their items.
        ListBoxZoomMode.SelectedValue = hba.ReadText("ZoomMode", "WidthOnly");
    }

    protected void ButtonBackClicked(object sender, EventArgs e)
    {
        // Only a local URL is followed. It is encoded as a JavaScript string literal before going
        // into the script.
        if (!Visi2Helper.IsLocalUrl(Request.QueryString["back"]))
            return;
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "location.href = '" + HttpUtility.JavaScriptStringEncode(Request.QueryString["back"]) + "';", true);
    }

    protected void ButtonUploadStockwerkMapClicked(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(StockwerkMapUpload.FileName))
        {
            try
            {
                string extension = Path.GetExtension(StockwerkMapUpload.FileName);
                // The extension is checked before anything on disk changes, so a rejected file
                // leaves the current image in place.
                if (!IsMapImageExtension(extension))
                {
                    LabelUploadStockwerkMap.Attributes["style"] = "color:red";
                    LabelUploadStockwerkMap.Text = Resources.Resource.MSG_ERR_PLEASE_SELECT_FILE;
                    return;
                }
                // Order: old images are renamed aside, derived PNGs are removed, then the upload
                // is saved as "map" plus its lower-cased extension. For example, "Plan.JPG"
                // becomes "map.jpg".
                DeleteMoveExistingStockwerkMap();
                DeleteTransparentAndInvertedStockwerkMap();
                string fileName = hba.HauseBasePath + "\\map" + extension.ToLowerInvariant();
                // Size in whole kilobytes by integer division. For example, 1,536,000 bytes gives
                // 1500.
                int filesize = StockwerkMapUpload.PostedFile.ContentLength / 1024;
                StockwerkMapUpload.PostedFile.SaveAs(fileName);
                StockwerkMapUpload.PostedFile.InputStream.Dispose();
                StockwerkMapUpload.Dispose();

                // An uploaded floor image sets the stored view mode to "Map".
                hba.WriteText("ViewMode", "Map");

                LabelUploadStockwerkMap.Attributes["style"] = "color:green";
                LabelUploadStockwerkMap.Text = string.Format(Resources.Resource.MSG_SUCCESS_FILE_UPLOADED+"<br />", Path.GetFileName(fileName), filesize);
                // InitMap otherwise runs only on the first load, so it is called again to show the
                // new image and its size.
                InitMap();
            }
            catch (Exception ex)
            {
                LabelUploadStockwerkMap.Attributes["style"] = "color:red";
                LabelUploadStockwerkMap.Text = string.Format(Resources.Resource.MSG_ERROR_0, ex.Message);
            }
        }
        else
        {
            LabelUploadStockwerkMap.Attributes["style"] = "color:red";
            LabelUploadStockwerkMap.Text = Resources.Resource.MSG_ERR_PLEASE_SELECT_FILE;
        }
    }

    protected void ButtonUploadOverviewMapClicked(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(OverviewMapUpload.FileName))
        {
            try
            {
                string extension = Path.GetExtension(OverviewMapUpload.FileName);
                if (!IsMapImageExtension(extension))
                {
                    LabelUploadOverviewMap.Attributes["style"] = "color:red";
                    LabelUploadOverviewMap.Text = Resources.Resource.MSG_ERR_PLEASE_SELECT_FILE;
                    return;
                }

                // The shared overview folder is created on first use.
                if (!Directory.Exists(Visi2Helper.HouseBasePath + "\\Maps\\_Overview"))
                    IOAccess.DirectoryCreate(Visi2Helper.HouseBasePath + "\\Maps\\_Overview");

                DeleteMoveExistingOverviewMap();
                DeleteTransparentAndInvertedOverviewMap();
                // As with the floor image, older files are moved aside first and the new one is
                // saved as "map" plus its lower-cased extension.
                string fileName = Visi2Helper.HouseBasePath + "\\Maps\\_Overview\\map" + extension.ToLowerInvariant();
                int filesize = OverviewMapUpload.PostedFile.ContentLength / 1024;
                OverviewMapUpload.PostedFile.SaveAs(fileName);
                OverviewMapUpload.PostedFile.InputStream.Dispose();
                OverviewMapUpload.Dispose();

                LabelUploadOverviewMap.Attributes["style"] = "color:green";
                LabelUploadOverviewMap.Text = string.Format(Resources.Resource.MSG_SUCCESS_FILE_UPLOADED+"<br />", Path.GetFileName(fileName), filesize);
                InitMap();
            }
            catch (Exception ex)
            {
                LabelUploadOverviewMap.Attributes["style"] = "color:red";
                LabelUploadOverviewMap.Text = string.Format(Resources.Resource.MSG_ERROR_0, ex.Message);
            }
        }
        else
        {
            LabelUploadOverviewMap.Attributes["style"] = "color:red";
            LabelUploadOverviewMap.Text = Resources.Resource.MSG_ERR_PLEASE_SELECT_FILE;
        }
    }

    /// <summary>
    /// Case-insensitive match on ".png" or ".jpg" only, so ".jpeg" or a missing extension is
    /// rejected.
    /// </summary>
    private static bool IsMapImageExtension(string extension)
    {
        return string.Equals(extension, ".png", StringComparison.OrdinalIgnoreCase)
            || string.Equals(extension, ".jpg", StringComparison.OrdinalIgnoreCase);
    }

    /// <summary>
    /// Existing floor images are kept, not deleted. Each is moved to a name with a "yyyyMMddhhmmss"
    /// time prefix, for example "&lt;time&gt;_map.png", so "map.png"/"map.jpg" become free for a
    /// new image.
    /// </summary>
    private void DeleteMoveExistingStockwerkMap()
    {
        if (File.Exists(Path.Combine(hba.HauseBasePath, "map.png")))
            IOAccess.FileMove(Path.Combine(hba.HauseBasePath, "map.png"), Path.Combine(hba.HauseBasePath, DateTime.Now.ToString("yyyyMMddhhmmss") + "_map.png"));
        if (File.Exists(Path.Combine(hba.HauseBasePath, "map.jpg")))
            IOAccess.FileMove(Path.Combine(hba.HauseBasePath, "map.jpg"), Path.Combine(hba.HauseBasePath, DateTime.Now.ToString("yyyyMMddhhmmss") + "_map.jpg"));
    }

    /// <summary>
    /// Removes the derived transparent and inverted PNGs and ignores any error while deleting. A
    /// new MapGuid is written on every call, even when neither file existed.
    /// </summary>
    private void DeleteTransparentAndInvertedStockwerkMap()
    {
        if (File.Exists(Path.Combine(hba.HauseBasePath, "map-transparent.png")))
        {
            try
            {
                IOAccess.FileDelete(Path.Combine(hba.HauseBasePath, "map-transparent.png"));
            }
            catch { }
        }
        if (File.Exists(Path.Combine(hba.HauseBasePath, "map-inverted.png")))
        {
            try
            {
                IOAccess.FileDelete(Path.Combine(hba.HauseBasePath, "map-inverted.png"));
            }
            catch { }
        }
        hba.WriteText("MapGuid", Guid.NewGuid().ToString());
    }

    /// <summary>
    /// Same move-aside step for the shared overview, using "map_renamed_by_visi2_" plus the
    /// timestamp as the new name.
    /// </summary>
    private static void DeleteMoveExistingOverviewMap()
    {
        if (File.Exists(Path.Combine(Visi2Helper.HouseBasePath, "Maps\\_Overview\\map.png")))
            IOAccess.FileMove(Path.Combine(Visi2Helper.HouseBasePath, "Maps\\_Overview\\map.png"), Visi2Helper.HouseBasePath + "\\Maps\\_Overview\\map_renamed_by_visi2_" + DateTime.Now.ToString("yyyyMMddhhmmss") + ".png");
        if (File.Exists(Path.Combine(Visi2Helper.HouseBasePath, "Maps\\_Overview\\map.jpg")))
            IOAccess.FileMove(Path.Combine(Visi2Helper.HouseBasePath, "Maps\\_Overview\\map.jpg"), Visi2Helper.HouseBasePath + "\\Maps\\_Overview\\map_renamed_by_visi2_" + DateTime.Now.ToString("yyyyMMddhhmmss") + ".jpg");
    }

    /// <summary>
    /// Same clean-up as for the floor image, but on the shared overview folder. The MapGuid written
    /// here belongs to that folder's store.
    /// </summary>
    private static void DeleteTransparentAndInvertedOverviewMap()
    {
        if (File.Exists(Path.Combine(Visi2Helper.HouseBasePath, "Maps\\_Overview\\map-transparent.png")))
        {
            try
            {
                IOAccess.FileDelete(Path.Combine(Visi2Helper.HouseBasePath, "Maps\\_Overview\\map-transparent.png"));
            }
            catch { }
        }
        if (File.Exists(Path.Combine(Visi2Helper.HouseBasePath, "Maps\\_Overview\\map-inverted.png")))
        {
            try
            {
                IOAccess.FileDelete(Path.Combine(Visi2Helper.HouseBasePath, "Maps\\_Overview\\map-inverted.png"));
            }
            catch { }
        }
        // This is a static method, so this local store for the overview folder stands in for the
        // instance field of the same name.
        HouseBaseAccess hba = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Maps", "_Overview"));
        hba.WriteText("MapGuid", Guid.NewGuid().ToString());
    }

    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        // The edit right is checked again inside the handler itself.
        SecurityHelper.CheckRight(HouseBaseData.Enum.TopLevelCategories.Building, HouseBaseData.Enum.UserRightCategory.Edit);

        bool reload = false;
        hba.WriteText("Description", TextBoxDescription.Text);
        hba.WriteText("LongDescription", TextBoxLongDescription.Text);

        int offsetX;
        // A failed parse leaves 0, so an empty, invalid or zero offset deletes the key. InitMap
        // then shows its default of 0.
        Int32.TryParse(TextBoxOffsetX.Text, out offsetX);
        if (offsetX != 0)
            hba.WriteText("OffsetX", offsetX + string.Empty);
        else
            hba.DeleteText("OffsetX");

        int offsetY;
        Int32.TryParse(TextBoxOffsetY.Text, out offsetY);
        if (offsetY != 0)
            hba.WriteText("OffsetY", offsetY + string.Empty);
        else
            hba.DeleteText("OffsetY");

        int refreshInMs;
        Int32.TryParse(TextBoxRefreshInMs.Text, out refreshInMs);
        // A failed parse gives 0, which is then raised to 1000. For example, "abc" is saved as
        // 1000.
        if (refreshInMs < 1000)
            refreshInMs = 1000;
        _hbMap.WriteText("RefreshInMs", refreshInMs + string.Empty, false);

        _hbMap.IsHidden = !CheckBoxVisible.Checked;
        _hbMap.DisplayOnMobile = !CheckBoxDisableForMobile.Checked;
        _hbMap.DisplayOnDesktop = !CheckBoxDisableForDesktop.Checked;

        int index;
        // The index is stored only when it parses as an integer, and it is kept as typed. For
        // example, "05" stays "05". Any other text leaves the old value.
        if (Int32.TryParse(TextBoxIndex.Text, out index))
        {
            reload |= (hba.ReadText("Index", string.Empty) != TextBoxIndex.Text);
            hba.WriteText("Index", TextBoxIndex.Text);
        }

        // Saves this map's rectangle on the overview from the hidden Area field, or the ignore
        // choice.
        MapHelper.SaveMapArea(hba.EntryName, Area.Value, CheckBoxIgnoreArea.Checked, true);

        hba.WriteText("DontFlip", CheckBoxStockwerkMapDontFlip.Checked + string.Empty);
        hba.WriteText("DontInvert", CheckBoxStockwerkMapDoNotInvert.Checked + string.Empty);
        hba.WriteText("DontChangeTransparency", CheckBoxStockwerkMapDoNotChangeTransparency.Checked + string.Empty);
        int backgroundOpacity = 30;
        // TryParse replaces the initial 30 with 0 when parsing fails, so non-numeric input ends up
        // as 10. Values are kept within 10–100, so 150 becomes 100.
        Int32.TryParse(TextBoxBackgroundOpacity.Text, out backgroundOpacity);
        if (backgroundOpacity < 10)
            backgroundOpacity = 10;
        else if (backgroundOpacity > 100)
            backgroundOpacity = 100;
        hba.WriteText("BackgroundOpacity", backgroundOpacity + string.Empty);
        // Derived images are dropped after the flags change, so none built under the previous
        // flip/invert/transparency settings remains.
        DeleteTransparentAndInvertedStockwerkMap();

        hba.WriteText("ZoomMode", ListBoxZoomMode.SelectedValue);

        HouseBaseAccess overviewHBA = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Maps", "_Overview"));
        overviewHBA.WriteText("DontInvert", CheckBoxOverviewMapDoNotInvert.Checked + string.Empty);
        overviewHBA.WriteText("DontChangeTransparency", CheckBoxOverviewMapDoNotChangeTransparency.Checked + string.Empty);
        DeleteTransparentAndInvertedOverviewMap();

        // Registering the script only queues it for the response. SaveGoogleProperties below still
        // runs before the top window is sent to "/Visi2".
        ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "top.location.href = '/Visi2';", true);

        SaveGoogleProperties();
    }

    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        // Deleting needs the Delete right, which is separate from the edit right checked on load.
        SecurityHelper.CheckRight(HouseBaseData.Enum.TopLevelCategories.Building, HouseBaseData.Enum.UserRightCategory.Delete);
        
        // The folder is removed recursively only when it lies inside the Maps folder.
        if (IOAccess.IsPathWithinDirectory(Path.Combine(Visi2Helper.HouseBasePath, "Maps"), hba.HauseBasePath))
            IOAccess.DirectoryDelete(hba.HauseBasePath, true);
        // Clears stored overview areas for maps that no longer exist, then sets the cookies so the
        // main page opens on the "Topo" tab without a remembered sub-tab.
        MapHelper.MapAreaRemoveNonExistingMaps();
        Visi2Helper.WriteCookie(Response, "Visi2MainTab", "Topo");
        Visi2Helper.RemoveCookie(Request, Response, "Visi2TabTopo");

        ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "top.location.href = '/Visi2';", true);
    }

    protected void ButtonDeleteStockwerkMapClicked(object sender, EventArgs e)
    {
        DeleteMoveExistingStockwerkMap();
        DeleteTransparentAndInvertedStockwerkMap();
        // Redirecting to the same URL ends this postback with a fresh GET, so InitMap runs again
        // and shows the map without an image.
        Response.Redirect(Request.RawUrl);
    }

    protected void ButtonDeleteOverviewMapClicked(object sender, EventArgs e)
    {
        DeleteMoveExistingOverviewMap();
        DeleteTransparentAndInvertedOverviewMap();
        // Unlike the floor-image delete, this one sends the whole window back to "/Visi2".
        ScriptManager.RegisterStartupScript(this, this.GetType(), string.Empty, "top.location.href = '/Visi2';", true);
    }

    /// <summary>
    /// The background-image, upload and zoom rows are shown only for the "Map" view mode.
    /// </summary>
    protected void ListBoxViewMode_OnSelectedIndexChanged(object sender, EventArgs e)
    {
        tr_backgroundimage.Visible = (ListBoxViewMode.SelectedValue == "Map");
        tr_backgroundimage_upload.Visible = (ListBoxViewMode.SelectedValue == "Map");
        tr_zoom.Visible = (ListBoxViewMode.SelectedValue == "Map");
    }

    private void InitGoogleMap()
    {
        // Zoom levels 1–20 are added in order. Levels 1, 5, 10, 15 and 20 get a descriptive label,
        // and every item's value is its number as text.
        for (int f = 1; f <= 20; f++)
        {
            switch(f)
            {
                case 1:
                    ListBoxGoogleZoom.Items.Add(new ListItem("1: " + Resources.Resource.CONFIG_MAP_GOOGLE_ZOOM_WORLD, "1"));
                    break;
                case 5:
                    ListBoxGoogleZoom.Items.Add(new ListItem("5: " + Resources.Resource.CONFIG_MAP_GOOGLE_ZOOM_CONTINENT, "5"));
                    break;
                case 10:
                    ListBoxGoogleZoom.Items.Add(new ListItem("10: " + Resources.Resource.CONFIG_MAP_GOOGLE_ZOOM_CITY, "10"));
                    break;
                case 15:
                    ListBoxGoogleZoom.Items.Add(new ListItem("15: " + Resources.Resource.CONFIG_MAP_GOOGLE_ZOOM_STREETS, "15"));
                    break;
                case 20:
                    ListBoxGoogleZoom.Items.Add(new ListItem("20: " + Resources.Resource.CONFIG_MAP_GOOGLE_ZOOM_BUILDINGS, "20"));
                    break;
                default:
                    ListBoxGoogleZoom.Items.Add(f + string.Empty);
                    break;
            }
        }

        // A stored zoom outside 1–20 would not match any item. The default is 15.
        ListBoxGoogleZoom.SelectedValue = hba.ReadIntegerText("GoogleZoom", 15) + string.Empty;

        ListBoxGoogleImageSize.Items.Add(new ListItem("640x400"));
        ListBoxGoogleImageSize.Items.Add(new ListItem("960x600"));
        ListBoxGoogleImageSize.Items.Add(new ListItem("1280x800"));
        // A stored size that is not among the three presets is handed to
        // ListBoxSelectOrInsertValue instead of being set directly.
        Visi2Helper.ListBoxSelectOrInsertValue(ListBoxGoogleImageSize, hba.ReadText("GoogleImageSize", "1280x800"));

        // Default centre address used when none is stored.
        TextBoxGoogleAddress.Text = hba.ReadText("GoogleCenterAddress", "Bundeshaus, Bern");
    }

    private void SaveGoogleProperties()
    {
        // Stores the Google zoom, image size and address exactly as currently selected or typed.
        hba.WriteText("GoogleZoom", ListBoxGoogleZoom.SelectedValue);
        hba.WriteText("GoogleImageSize", ListBoxGoogleImageSize.SelectedValue);
        hba.WriteText("GoogleCenterAddress", TextBoxGoogleAddress.Text);
    }

    /// <summary>
    /// Builds a Google Static Maps satellite URL from the current control values. The two larger
    /// sizes are requested at half size with scale=2. For example, "1280x800" becomes
    /// "&amp;size=640x400&amp;scale=2", and "640x400" is passed unchanged.
    /// </summary>
    private string GenerateGoogleUrl()
    {
        string zoom = ListBoxGoogleZoom.SelectedValue;
        string imageSize = ListBoxGoogleImageSize.SelectedValue;
        string address = TextBoxGoogleAddress.Text;

        string parSize = "&size=" + imageSize;
        if (imageSize == "960x600")
            parSize = "&size=480x300&scale=2";
        if (imageSize == "1280x800")
            parSize = "&size=640x400&scale=2";
        string parZoom = "&zoom=" + zoom;
        string parAddress = "&center=" + address;
        string apiKey = "&key=YOUR_GOOGLE_MAPS_API_KEY";
        string googleUrl = "https://maps.googleapis.com/maps/api/staticmap?maptype=satellite" + parAddress + parZoom + parSize + apiKey;
        return googleUrl;
    }

    protected void ButtonGoogleApplyClicked(object sender, EventArgs e)
    {
        // Settings are stored before the download, so they are kept even if the download fails.
        SaveGoogleProperties();
        string googleUrl = GenerateGoogleUrl();
        try
        {
            // Existing floor images are moved aside and derived files removed before the
            // downloaded picture takes their place.
            DeleteMoveExistingStockwerkMap();
            DeleteTransparentAndInvertedStockwerkMap();
            System.Net.WebClient client = new System.Net.WebClient();
            string fileName = Path.Combine(hba.HauseBasePath, "Map.jpg");
            client.DownloadFile(googleUrl, fileName);
            // Reports the downloaded file to IOAccess because it was written by WebClient and not
            // through IOAccess.
            IOAccess.FileCreatedManually(fileName);

            // Fixed offsets and flags are set for the satellite photo, so it is not inverted or
            // made transparent like a drawn plan.
            hba.WriteText("OffsetX", "-40");
            hba.WriteText("OffsetY", "-20");
            hba.WriteText("DontInvert", "true");
            hba.WriteText("DontChangeTransparency", "true");
        }
        catch (Exception ex)
        {
            // The error text is put in the summary label.
            LabelGoogleSummary.Text = ex.Message;
        }
        // The same-URL redirect runs after both success and failure, reloading the page through a
        // fresh GET.
        Response.Redirect(Request.RawUrl);
    }
}
