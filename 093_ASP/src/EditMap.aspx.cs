/*
 * Serves an ASP.NET page for editing one map folder, chosen by the "Map" query value under
 * Visi2Helper.HouseBasePath. Page_Init resolves and checks that folder and builds the
 * HouseBaseAccess store that every other member reads and writes. On the first GET,
 * LoadMapSettings copies stored texts, flags and image details into the controls. Button handlers
 * then save settings, upload or retire the per-map stockwerk image and the shared overview image,
 * or delete the whole map. Each change to an image also clears its cache files and writes a fresh
 * LatestCacheReset value.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using InterfacesAndClasses;
using System.IO;
using System.Drawing;

public partial class Panels_Computer_Map_EditMap : Visi2PageBase
{
    /// <summary>
    /// Store for the folder named by the "Map" query value; set in Page_Init, so it exists before
    /// Page_Load and any click handler runs.
    /// </summary>
    private HouseBaseAccess _houseBase;
    /// <summary>
    /// Shared by all requests; its values only feed the "rnd" query parameter, which makes each
    /// image URL differ so the browser fetches it again.
    /// </summary>
    private static Random rnd = new Random();

    /// <summary>
    /// Runs before view state and posted data are applied, so the folder check comes first and the
    /// zoom items exist before a postback restores their selection.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        // Plain concatenation, so the query value may hold ".." segments; the check below resolves
        // them before the folder is used.
        var house = Visi2Helper.HouseBasePath + Request.QueryString["Map"];
        if (!IsInsideFolder(Visi2Helper.HouseBasePath, house))
        {
            // A missing or empty "Map" value also ends here, since the base folder itself does not
            // count as inside.
            throw new HttpException(400, "Invalid map.");
        }
        _houseBase = new HouseBaseAccess(house);

        FillZoomModes();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        Visi2Helper.SetLastAccessed(Page, Session);
        SecurityHelper.CheckRight("MANAGE_MAPS");

        // Stored values are loaded only on the first request; on a postback, the user's edits must
        // stay in the controls for the click handlers to read.
        if (!IsPostBack)
        {
            LoadMapSettings();
        }
    }

    private void LoadMapSettings()
    {
        TextBoxDescription.Text = _houseBase.ReadText("description");
        TextBoxLongDescription.Text = _houseBase.ReadText("longDescription");
        TextBoxTextLink.Text = _houseBase.ReadText("TextLink");
        TextBoxIndex.Text = _houseBase.ReadText("Index");
        // ReadIntegerText falls back to 0, which matches ButtonSaveClicked deleting the key when
        // the offset is 0.
        TextBoxOffsetX.Text = _houseBase.ReadIntegerText("OffsetX", 0) + "";
        TextBoxOffsetY.Text = _houseBase.ReadIntegerText("OffsetY", 0) + "";

        CheckBoxStockwerkMapDontFlip.Checked = _houseBase.ReadBooleanText("StockwerkMapDontFlip", "false");
        CheckBoxStockwerkMapDoNotInvert.Checked = _houseBase.ReadBooleanText("StockwerkMapDoNotInvert", "false");
        CheckBoxStockwerkMapDoNotChangeTransparency.Checked = _houseBase.ReadBooleanText("StockwerkMapDoNotChangeTransparency", "false");

        //test for existence of the stockwerk map.
        var stockwerkMap = string.Empty;
        // PNG is looked for first, so if both files exist the JPG is ignored here.
        if(File.Exists(_houseBase.HauseBasePath + "StockwerkMap.png")) {
            stockwerkMap = _houseBase.HauseBasePath + "StockwerkMap.png";
        } else if (File.Exists(_houseBase.HauseBasePath + "StockwerkMap.jpg")) {
            stockwerkMap = _houseBase.HauseBasePath + "StockwerkMap.jpg";
        }

        // Show stockwerk map info if it exists.
        if (!string.IsNullOrEmpty(stockwerkMap))
        {
            try
            {
                ImgStockwerkMap.Style["width"] = string.Empty;
                ImgStockwerkMap.Style["max-width"] = "100px";
                // The random number changes the URL on each load, so the browser cannot show a
                // cached copy of a replaced image.
                ImgStockwerkMap.Src = "relativeimage.ashx?target=" + Visi2Helper.UrlEncode(stockwerkMap) + "&width=162&height=114&overflow&rnd=" + rnd.Next();
                var mapImage = System.Drawing.Image.FromFile(stockwerkMap);

                DivStockwerkMapInfo.InnerText = Path.GetFileName(stockwerkMap);
                // The control's width divided by the image's real width. For example, a width of
                // 100 over a 400 px image gives 0.25, which the "P" format prints as 25 percent in
                // the current culture.
                var fracHeight = (float) ImgStockwerkMap.Width / mapImage.Size.Width;
                DivStockwerkMapInfo.InnerText += " " +
                                                 String.Format("(actual scale {0:P}", fracHeight) +
                                                 " ~ full scale " + mapImage.Size.Width +
                                                 "x" + mapImage.Size.Height + "px)";

                mapImage.Dispose();
                ButtonDeleteStockwerkMap.Attributes["disabled"] = string.Empty;
            }
            catch (Exception)
                {
                 // Any failure here, such as an unreadable image, is only reported in the info
                 // text and does not stop the page.
                 DivStockwerkMapInfo.InnerText = "Failed to load stockwerk map";
            }
        }
        else
        {
            DivStockwerkMapInfo.InnerText = "No stockwerk map";
            ButtonDeleteStockwerkMap.Attributes["disabled"] = "disabled"; //DISABLED HTML ATTRIBUTE
        }

        // The overview map is shared by all maps; its file path comes from MapHelper, not from
        // this map's folder.
        var overviewMap = MapHelper.GetOverviewMap();

        // Show overview map info and area.
        if (!string.IsNullOrEmpty(overviewMap))
        {
            try
            {
                // The image is opened only to read its size; it is disposed right after.
                var overviewMapImage = System.Drawing.Image.FromFile(overviewMap);
                var width = overviewMapImage.Size.Width;
                var height = overviewMapImage.Size.Height;

                overviewMapImage.Dispose();

                ImgOverviewMap.Style["width"] = string.Empty;
                ImgOverviewMap.Src = "relativeimage.ashx?target=" + Visi2Helper.UrlEncode(overviewMap) + "&width=100&height=100&overflow&rnd=" + rnd.Next();
                // The preview is drawn at twice the image's pixel size, and the wrapper div below
                // takes that width.
                ImgOverviewMap.Width = width * 2;
                ImgOverviewMap.Height = height * 2;
                DivOverviewMapInfo.InnerText = Path.GetFileName(overviewMap) + " (" + width + "x" + height + ")";
                DivImgOverviewMap.Attributes["style"] = "width: " + ImgOverviewMap.Width + "px; overflow: hidden; border: 1px solid white;";
                            
                // The handlers are appended to any already set in the markup, so those are kept.
                // Dragging on the preview moves DivArea, this map's rectangle on the overview.
                DivImgOverviewMap.Attributes["onmousedown"] = DivImgOverviewMap.Attributes["onmousedown"] + "startSelect(event, 'DivArea', false);";
                DivImgOverviewMap.Attributes["onmouseup"] = DivImgOverviewMap.Attributes["onmouseup"] + "endSelect(event, 'DivArea');";
                ButtonDeleteOverviewMap.Attributes["disabled"] = string.Empty;
                var mapArea = MapHelper.LoadMapArea(_houseBase.EntryName, true);
                // An empty stored area means none is set. In that case the rectangle is hidden and
                // "ignore area" is ticked, so a save keeps it unset.
                if (!mapArea.IsEmpty)
                {
                    DivArea.Attributes["style"] = DivArea.Attributes["style"] + "position:absolute; left:" + mapArea.X + "px; top:" + mapArea.Y + "px; width:" + mapArea.Width + "px; height:" + mapArea.Height + "px;";
                }
                else
                {
                    CheckBoxIgnoreArea.Checked = true;
                    DivArea.Attributes["style"] = DivArea.Attributes["style"] + "display: none;";
                    DivArea.Attributes["disabled"] = DivArea.Attributes["disabled"] + "disabled";    
                }
            }
            catch (Exception)
            {
                DivOverviewMapInfo.InnerText = "Failed to load overview map";
            }
        }
        else
        {
            DivOverviewMapInfo.InnerText = "No overview map";
            ButtonDeleteOverviewMap.Attributes["disabled"] = "disabled"; //DISABLED HTML ATTRIBUTE
            CheckBoxIgnoreArea.Checked = true;
        }

        // Overview flags live in the Main\Overview store rather than in this map's folder, so
        // every map's page shows and saves the same two values.
        var other = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, "Main", "Overview"));
        CheckBoxOverviewMapDoNotInvert.Checked = other.ReadBooleanText("OverviewMapDoNotInvert", "false");
        CheckBoxOverviewMapDoNotChangeTransparency.Checked = other.ReadBooleanText("OverviewMapDoNotChangeTransparency", "false");

        // The "From" value is shown as given; ButtonBackClicked uses the same value as the page to
        // go back to.
        TextBoxLink.Text = Request.QueryString["From"];

        if (!SecurityHelper.HasRight("MANAGE_MAPS"))
        {
            // Removing the control from the tree means it is not rendered at all.
            ButtonDelete.Parent.Controls.Remove(ButtonDelete);
        }

        // Pressing Enter in the form submits through the save button.
        form.DefaultButton = ButtonSave.GetImageButton().UniqueID;
    }

    /// <summary>
    /// Both paths are made absolute, which resolves "..", and given one trailing separator, so a
    /// plain prefix test cannot match a sibling folder. For example, with base C:\Houses, the path
    /// C:\Houses\..\Windows becomes C:\Windows\ and fails. C:\HousesX\ fails because the base is
    /// compared as C:\Houses\. The base itself fails the length test.
    /// </summary>
    private static bool IsInsideFolder(string baseFolder, string path)
    {
        var fullBase = Path.GetFullPath(string.IsNullOrEmpty(baseFolder) ? "." : baseFolder)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        var fullPath = Path.GetFullPath(string.IsNullOrEmpty(path) ? "." : path)
            .TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
        return fullPath.Length > fullBase.Length && fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase);
    }

    /// <summary>
    /// Must run in Page_Init, before Page_Load; the list then holds its items before the stored
    /// "ZoomMode" is selected.
    /// </summary>
    private void FillZoomModes()
    {
        ListBoxZoomMode.Items.Add(new ListItem(string.Empty, string.Empty));
        ListBoxZoomMode.Items.Add(new ListItem(string.Empty, string.Empty));
        ListBoxZoomMode.Items.Add(new ListItem(string.Empty, string.Empty));
        ListBoxZoomMode.Items.Add(new ListItem(string.Empty, string.Empty));
        ListBoxZoomMode.SelectedValue = _houseBase.ReadText("ZoomMode", string.Empty);
    }

    #region Page-Controls

    protected void ButtonBackClicked(object sender, EventArgs e)
    {
        // The "From" value is escaped for a single-quoted script string. Navigating "top" changes
        // the whole window, not just a frame holding this page.
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "top.location.href = '../../Program/Loading.aspx?from=" + HttpUtility.JavaScriptStringEncode(Request.QueryString["From"]) + "';", true);
    }
    #endregion

    #region StockwerkMap-Management

    protected void ButtonUploadStockwerkMapClicked(object sender, EventArgs e)
    {
        // FileName is empty when no file was chosen in the upload control.
        if (!string.IsNullOrEmpty(StockwerkMapUpload.FileName))
        {
            try
            {
                // The old JPG and PNG are both moved first. Otherwise, uploading a JPG would leave
                // an older PNG in place, and LoadMapSettings would still pick the PNG.
                MoveExistingMap();
                EmptyMapCache();

                // The extension comes from the client's file name, so the stored file may be
                // ".jpg", ".png" or whatever was sent.
                var uploadFileName = _houseBase.HauseBasePath + "StockwerkMap" + Path.GetExtension(StockwerkMapUpload.FileName);
                // Integer division, so 1500 bytes reports as 1 kB and files under 1024 bytes as 0.
                var kiloBytesUploaded = StockwerkMapUpload.PostedFile.ContentLength / 1024;
                StockwerkMapUpload.PostedFile.SaveAs(uploadFileName);
                StockwerkMapUpload.PostedFile.InputStream.Dispose();
                StockwerkMapUpload.Dispose();
                LabelUploadStockwerkMap.Attributes["class"] = "Info";
                LabelUploadStockwerkMap.Text = "Stockwerk map " + Path.GetFileName(uploadFileName) + " uploaded (" + kiloBytesUploaded + "kB)";

                // Page_Load skips loading on postbacks, so the controls are filled again here to
                // show the new image.
                LoadMapSettings();
            }
            catch (Exception ex)
            {
                LabelUploadStockwerkMap.Attributes["class"] = "Error";
                LabelUploadStockwerkMap.Text = "Error uploading stockwerk map: " + ex.Message;
            }
        }
        else
        {
            LabelUploadStockwerkMap.Attributes["class"] = "Error";
            LabelUploadStockwerkMap.Text = "No stockerk map uploaded";
        }
    }

    protected void ButtonDeleteStockwerkMapClicked(object sender, EventArgs e)
    {
        MoveExistingMap();
        EmptyMapCache();

        // Redirecting to the same URL makes a fresh GET, which runs LoadMapSettings and shows that
        // no image is left.
        Response.Redirect(Request.RawUrl); 
    }

    /// <summary>
    /// Retired images are renamed, not deleted, with a second-resolution timestamp in front, so
    /// they stay in the map folder.
    /// </summary>
    private void MoveExistingMap()
    {
        if (File.Exists(Path.Combine(_houseBase.HauseBasePath, "StockwerkMap.jpg")))
        {
            File.Move(Path.Combine(_houseBase.HauseBasePath, "StockwerkMap.jpg"),
                    Path.Combine(this._houseBase.HauseBasePath, DateTime.Now.ToString("yyyyMMddHHmmss") + ".StockwerkMap.jpg.deleted"));
        }
        if (File.Exists(Path.Combine(_houseBase.HauseBasePath, "StockwerkMap.png")))
        {
            File.Move(Path.Combine(_houseBase.HauseBasePath, "StockwerkMap.png"),
                    Path.Combine(this._houseBase.HauseBasePath, DateTime.Now.ToString("yyyyMMddHHmmss") + ".StockwerkMap.png.deleted"));
        }
    }

    /// <summary>
    /// Cache files are removed if present, and a failed delete is ignored. The new GUID written
    /// below changes the stored value each time, even when no cache file existed.
    /// </summary>
    private void EmptyMapCache()
    {
        //delete the cached versions of the map (if any)
        if (File.Exists(Path.Combine(_houseBase.HauseBasePath, "StockwerkMap.jpg.cache")))
        {
            try
            {
                File.Delete(Path.Combine(_houseBase.HauseBasePath, "StockwerkMap.jpg.cache"));         
            }
            catch 
            { 
            }
        }
        if (File.Exists(Path.Combine(_houseBase.HauseBasePath, "StockwerkMap.png.cache")))
        {
            try
            {
                File.Delete(Path.Combine(_houseBase.HauseBasePath, "StockwerkMap.png.cache"));
            }
            catch
            {
            }
        }

        //force a cache reset
        _houseBase.WriteText("LatestCacheReset", Guid.NewGuid().ToString());            
    }
    #endregion

    #region OverviewMap-Management

    protected void ButtonUploadOverviewMapClicked(object sender, EventArgs e)
    {
        if (!string.IsNullOrEmpty(OverviewMapUpload.FileName))
        {
            try
            {
                // The shared Main\Overview folder may not exist yet; it is created before anything
                // is moved into or saved in it.
                if (!Directory.Exists(Visi2Helper.HouseBasePath + "Main\\Overview"))
                {
                    Directory.CreateDirectory(Visi2Helper.HouseBasePath + "Main\\Overview");
                }

                // As with the stockwerk map, both old formats are moved away so the new upload is
                // the only Map.* image.
                MoveExistingOverviewMap();
                EmptyOverviewMapCache();
            
                var uploadFileName = Visi2Helper.HouseBasePath + "Main\\Overview\\Map" + Path.GetExtension(OverviewMapUpload.FileName);
                var kiloBytesUploaded = OverviewMapUpload.PostedFile.ContentLength / 1024;
                OverviewMapUpload.PostedFile.SaveAs(uploadFileName);
                OverviewMapUpload.PostedFile.InputStream.Dispose();
                OverviewMapUpload.Dispose();
                LabelUploadOverviewMap.Attributes["class"] = "Info";
                LabelUploadOverviewMap.Text = "Overview map " + Path.GetFileName(uploadFileName) + " uploaded (" + kiloBytesUploaded + "kB)";

                // This reloads the controls so the new overview size and preview show on this
                // postback.
                LoadMapSettings();
            }
            catch (Exception ex)
            {
                LabelUploadOverviewMap.Attributes["class"] = "Error";
                LabelUploadOverviewMap.Text = "Error uploading overview map: " + ex.Message;
            }
        }
        else
        {
            LabelUploadOverviewMap.Attributes["class"] = "Error";
            LabelUploadOverviewMap.Text = "No overview map uploaded";
        }
    }

    /// <summary>
    /// The cache is reset and then the top window is reloaded, instead of redirecting, so the whole
    /// frame set shows the change.
    /// </summary>
    protected void ButtonDeleteOverviewMapClicked(object sender, EventArgs e)
    {
        MoveExistingOverviewMap();
        EmptyOverviewMapCache();

        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "top.location.href = top.location.href;", true);    
    }

    /// <summary>
    /// Static because it uses only the shared overview folder, never this page's map.
    /// </summary>
    private static void MoveExistingOverviewMap()
    {
        //move the existing overview map (if any) to some save location
        if (File.Exists(Path.Combine(Visi2Helper.HouseBasePath, @"Main\Overview\Map.jpg")))
        {
            File.Move(Path.Combine(Visi2Helper.HouseBasePath, @"Main\Overview\Map.jpg"),
                    Visi2Helper.HouseBasePath + "Main\\Overview\\" + DateTime.Now.ToString("yyyyMMddHHmmss") + ".OverviewMap.jpg.deleted");
        }
        if (File.Exists(Path.Combine(Visi2Helper.HouseBasePath, @"Main\Overview\Map.png")))
        {
            File.Move(Path.Combine(Visi2Helper.HouseBasePath, @"Main\Overview\Map.png"),
                    Visi2Helper.HouseBasePath + "Main\\Overview\\" + DateTime.Now.ToString("yyyyMMddHHmmss") + ".OverviewMap.png.deleted");
        }
    }

    /// <summary>
    /// Works like EmptyMapCache, but writes the reset value into the Main\Overview store.
    /// </summary>
    private static void EmptyOverviewMapCache()
    {
        //delete the cached versions of the map (if any)
        if (File.Exists(Path.Combine(Visi2Helper.HouseBasePath, @"Main\Overview\Map.png.cache")))
        {
            try
            {
                File.Delete(Path.Combine(Visi2Helper.HouseBasePath, @"Main\Overview\Map.png.cache"));
            }
            catch
            {
            }
        }
        if (File.Exists(Path.Combine(Visi2Helper.HouseBasePath, "Main\\Overview\\Map.jpg.cache")))
        {
            try
            {
                File.Delete(Path.Combine(Visi2Helper.HouseBasePath, "Main\\Overview\\Map.jpg.cache"));
            }
            catch
            {
            }
        }

        //force a cache reset
        var other = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, @"Main\Overview"));
        other.WriteText("LatestCacheReset", Guid.NewGuid().ToString());
    }

    #endregion

    #region Save, Delete

    protected void ButtonSaveClicked(object sender, EventArgs e)
    {
        // The right is checked again on the postback itself, not only in Page_Load.
        SecurityHelper.CheckRight("MANAGE_MAPS");

        var doReload = false;
        this._houseBase.WriteText("description", TextBoxDescription.Text);
        this._houseBase.WriteText("longDescription", TextBoxLongDescription.Text);

        int offsetX;
        // If the text does not parse, offsetX stays 0, so an entry like "abc" clears the setting
        // just as 0 does.
        int.TryParse(TextBoxOffsetX.Text, out offsetX);
        if (offsetX != 0)
        {
            // Only non-zero offsets are stored; a zero offset has its key removed, and reading it
            // back gives the default 0.
            this._houseBase.WriteText("OffsetX", offsetX + "");            
        }
        else
        {
            this._houseBase.DeleteText("OffsetX");
        }

        int offsetY;
        int.TryParse(TextBoxOffsetY.Text, out offsetY);
        if (offsetY != 0)
        {
            this._houseBase.WriteText("OffsetY", offsetY + "");
        }
        else
        {
            this._houseBase.DeleteText("OffsetY");
        }

        // Clearing the link also deletes this map's ImageMapLink.jpg, if there is one.
        if (string.IsNullOrEmpty(TextBoxTextLink.Text))
        {
            this._houseBase.DeleteText("TextLink");
            //remove image map link
            if (File.Exists(_houseBase.HauseBasePath + "ImageMapLink.jpg"))
            {
                File.Delete(_houseBase.HauseBasePath + "ImageMapLink.jpg");
            }
        }
        else
        {
            doReload |= _houseBase.ReadText("TextLink", string.Empty) != TextBoxTextLink.Text;
            this._houseBase.WriteText("TextLink", TextBoxTextLink.Text);
        }

        int index;
        // An index that does not parse is not written, so the stored value stays as it was.
        if (int.TryParse(TextBoxIndex.Text, out index))
        {
            doReload |= _houseBase.ReadText("Index", string.Empty) != TextBoxIndex.Text;
            this._houseBase.WriteText("Index", TextBoxIndex.Text);
        }

        // Area.Value holds the rectangle chosen on the overview preview. The ignore flag decides
        // whether MapHelper saves or drops it.
        MapHelper.SaveMapArea(_houseBase.EntryName, Area.Value, CheckBoxIgnoreArea.Checked, true);

        // Flags are stored as bool.ToString() text, "True" or "False"; LoadMapSettings reads them
        // with ReadBooleanText.
        this._houseBase.WriteText("StockwerkMapDontFlip", CheckBoxStockwerkMapDontFlip.Checked.ToString());
        this._houseBase.WriteText("StockwerkMapDoNotInvert", CheckBoxStockwerkMapDoNotInvert.Checked.ToString());
        this._houseBase.WriteText("StockwerkMapDoNotChangeTransparency", CheckBoxStockwerkMapDoNotChangeTransparency.Checked.ToString()); 

        // The stockwerk cache is reset on every save, since the flip, invert and transparency
        // flags can change how the image is drawn.
        EmptyMapCache();
        this._houseBase.WriteText("ZoomMode", ListBoxZoomMode.SelectedValue);

        // Save overview map settings
        var other = new HouseBaseAccess(Path.Combine(Visi2Helper.HouseBasePath, @"Main\Overview"));
        other.WriteText("OverviewMapDoNotInvert", CheckBoxOverviewMapDoNotInvert.Checked.ToString());
        other.WriteText("OverviewMapDoNotChangeTransparency", CheckBoxOverviewMapDoNotChangeTransparency.Checked.ToString()); 
        // Overview flags can change too, so its cache is reset as well, which affects all maps.
        EmptyOverviewMapCache();


        // After saving, the page leaves through the same navigation as the back button.
        this.ButtonBackClicked(null, null);
    }

    protected void ButtonDeleteClicked(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("MANAGE_MAPS");

        // Removes the map folder recursively, including its settings, images and retired files.
        Directory.Delete(_houseBase.HauseBasePath, true);
        // Stored overview areas are then cleared of entries whose map folder no longer exists.
        MapHelper.MapAreaRemoveNonExistingMaps();

        // The cookies are reset so the next page does not try to open the deleted map.
        Visi2Helper.WriteCookie(Response, "currentMap", string.Empty);
        Visi2Helper.RemoveCookie(Request, Response, "storage^act^Maps~");

        // The whole window goes to the Main house entry afterwards.
        ScriptManager.RegisterStartupScript(this, GetType(), string.Empty, "top.location.href = '../../Main/Program/house.aspx?HouseEntry=Main';", true);
    }
    #endregion
}
