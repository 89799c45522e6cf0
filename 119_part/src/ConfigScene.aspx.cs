/*
 * Drives the page for editing a single scene, named by the "Scene" query value and created on
 * first visit if no scene of that name exists. Page_Init rebuilds the element controls on every
 * request, configures the device-type buttons and reopens the add-element panel when the query
 * string asks for it. Page_Load and Page_PreRender then apply the live flag, which is kept in a
 * hidden field across postbacks. Click handlers add devices, capture current device states into
 * the scene, toggle live mode, save room and programs, delete the scene, or redirect back to a
 * local address.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls;
using Resources;
using ScriptRunner;
using HouseBaseData.Controls.Sharing;
using HouseBaseData.Enum;

public partial class Panels_Computer_Assistants_Scenes_ConfigScene : Visi2PageBase
{
    /// <summary>
    /// Loaded or created in Page_Init on every request, so every handler below can rely on it being
    /// non-null.
    /// </summary>
    public HBScene Scene { get; set; }

    /// <summary>
    /// Stored in a hidden field rather than in a field of the page, so the flag survives postbacks;
    /// an empty field is first normalised to "false".
    /// </summary>
    public bool IsLive
    {
        get
        {
            if (string.IsNullOrWhiteSpace(HiddenFieldisLive.Value))
            {
                HiddenFieldisLive.Value = "false";
            }
            // bool.Parse ignores case, so the "True" or "False" written by the setter's ToString
            // parses back correctly.
            return bool.Parse(HiddenFieldisLive.Value);
        }
        set { HiddenFieldisLive.Value = value.ToString(); }
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        // The right is checked before any scene is loaded or created.
        SecurityHelper.CheckRight("Scene_Prg");

        ScriptManager scriptManager = ScriptManager.GetCurrent(Page);
        ScriptReference r = new ScriptReference("~/scripts/map/altavio-map-icons.js?rev16382");
        // Each script is added only when the manager does not already list it, so repeated Init
        // calls or other controls on the page do not register it twice.
        if (!scriptManager.Scripts.Contains(r))
        {
            scriptManager.Scripts.Add(r);
        }

        r = new ScriptReference("~/scripts/altavio-icons.js?rev16382");
        if (!scriptManager.Scripts.Contains(r))
        {
            scriptManager.Scripts.Add(r);
        }

        r = new ScriptReference("~/scripts/animation/" + "jquery.animate-shadow-min.js?rev16382");
        if (!scriptManager.Scripts.Contains(r))
        {
            scriptManager.Scripts.Add(r);
        }


        r = new ScriptReference("~/scripts/animation/" + "jquery.colourbrightness.min.js?rev16382");
        if (!scriptManager.Scripts.Contains(r))
        {
            scriptManager.Scripts.Add(r);
        }

        r = new ScriptReference("~/scripts/animation/" + "jquery.minicolors.min.js?rev16382");
        if (!scriptManager.Scripts.Contains(r))
        {
            scriptManager.Scripts.Add(r);
        }






        string scenePara = Request.QueryString["Scene"];

        // Without a scene name there is nothing to edit, so the user is sent to the scene list.
        if (string.IsNullOrWhiteSpace(scenePara))
        {
            Response.Redirect("Scenes.aspx");
            return;
        }
        string sceneName =
            Visi2Helper.UrlDecode(scenePara);


        Scene = HBScene.FindByName(sceneName);
        if (Scene == null)
        {
            // An unknown name creates a new scene, passing the decoded name as both arguments.
            Scene = HBScene.CreateNewScene(sceneName, sceneName);
        }
        DescriptionTextBox.Text = Scene.DisplayName;

        RoomAssign.Node = Scene;

        ButtonDelete.OnClientClick +=
            "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resource.MSG_CONFIRM_DELETE_SCENE) + "'); return false;";

        // Values are seeded from the scene only on first load; on postbacks the controls keep
        // their posted values, so user edits are not overwritten before the click handlers read
        // them.
        if (!IsPostBack)
        {
            DescriptionTextBox.Text = Scene.DisplayName;


            try
            {
                // Every fresh visit starts outside live mode, whatever the hidden field held
                // before.
                IsLive = false;
                SetLiveButton();
            }
            catch
            {
            }
            RoomAssign.CurrentRoom = Scene.Room;
            ScenePrgOn.Program = Scene.PrgOn;
            ScenePrgOff.Program = Scene.PrgOff;
        }

        // The button bar is configured and its click handler wired on every request; without this
        // on a postback, the selection event would not be raised.
        SelectButtons.AllowMultipleSelection = false;
        SelectButtons.Width = 75;
        SelectButtons.Color = "4F5D65";
        SelectButtons.SymbolColor = "FFFFFF";
        SelectButtons.SymbolOffsetY = 7;
        SelectButtons.Margin = 5;
        SelectButtons.Size = 60;
        SelectButtons.FontSize = "12";

        SelectButtons.OffsetY = 35;

        SelectButtons.ButtonWasClicked += SelectButtonsOnButtonWasClicked;
        SelectButtons.Buttons = new List<UserControls_MultiButtonControl.ButtonElement>
        {
                                                    new UserControls_MultiButtonControl.ButtonElement
                                                    {
                                                        Name = "Dimmer",
                                                        Description = HBNode.GetResourcedType(HouseBaseType.Dimmer),
                                                                  Symbol = "tmi-lightbulp-half",
                                                        TextColor = "9999999",
                                                        TextPressedColor = "FFFFFF",
                                                        BGColor = "000000",
                                                                  BGPressedColor =HouseBaseData.GlobalParameters.DefaultGreenColorAsHex
                                                    },
                                                new UserControls_MultiButtonControl.ButtonElement
                                                {
                                                    Name = "Relais",
                                                    Description = HBNode.GetResourcedType(HouseBaseType.Relais),
                                                    Symbol = "tmi-power",
                                                    TextColor = "999999",
                                                    TextPressedColor = "FFFFFF",
                                                                BGPressedColor =HouseBaseData.GlobalParameters.DefaultGreenColorAsHex
                                                },

                                                new UserControls_MultiButtonControl.ButtonElement
                                                {
                                                    Name = "Shutter",
                                                    Description = HBNode.GetResourcedType(HouseBaseType.Shutter),
                                                    Symbol = "tmi-shutter-3",
                                                    TextColor = "999999",
                                                    TextPressedColor = "FFFFFF",
                                                                BGPressedColor =HouseBaseData.GlobalParameters.DefaultGreenColorAsHex
                                                }
                                            };



        // Element controls are created dynamically, so they must be recreated on every request,
        // early enough for their own state and events to be restored. During Init the hidden
        // field's posted value is not applied yet, so Page_Load reapplies the live flag
        // afterwards.
        AddSceneElements();


        bool showPopUp = false;
        // TryParse leaves showPopUp false when the value is missing or not a boolean, so the panel
        // stays hidden.
        bool.TryParse(Visi2Helper.UrlDecode(Request.QueryString["showPopUp"]), out showPopUp);

        // Create_OnClick redirects back here with showPopUp=true and the chosen type in
        // addingMode; this reopens the panel with the same type selected and a refilled list.
        if (showPopUp)
        {
            PanelAddElementToScene.Visible = true;

            var addMode = Visi2Helper.UrlDecode(Request.QueryString["addingMode"]);

                    SelectDropdown.Items.Clear();
                    SetDropDownItems(addMode);
            
            SelectButtons.SetSelected = addMode;
        }

        InitSharing();
    }

    /// <summary>
    /// Runs when the user picks another device type; the dropdown is refilled with that type's
    /// devices not yet in the scene.
    /// </summary>
    private void SelectButtonsOnButtonWasClicked(object sender, EventArgs eventArgs)
    {
        var desiredDeviceType = SelectButtons.GetSelected;
        SetDropDownItems(desiredDeviceType);
    }

    private void SetDropDownItems(string desiredDeviceType)
    {
        SelectDropdown.Items.Clear();
        // Matching is case-insensitive, so "Relais" from the buttons and "relais" both work. Any
        // other value leaves the dropdown empty because it was cleared above.
        switch (desiredDeviceType.ToLower())
        {
            case "dimmer":
                AddDimmers();
                break;
            case "relais":
                AddRelais();
                break;
            case "shutter":
                AddShutters();
                break;
        }
    }
    /// <summary>
    /// The list can be passed in when the caller has already computed it (see
    /// AddNewSceneElement_OnClick), which avoids a second lookup. Without it, the list is computed
    /// here.
    /// </summary>
    private void AddShutters(List<HBShutter> shutterNotInScenes = null)
    {
        if (shutterNotInScenes == null)
        {
            shutterNotInScenes = GetShutterNotInScene();
        }

        PrepareAndAddItemsToDropdown(shutterNotInScenes.Select(o => new HBNode(o.HouseBasePath)).ToList());
    }

    private void AddRelais(List<HBRelais> relaisInScene = null)
    {
        if (relaisInScene == null)
        {
            relaisInScene = GetRelaisNotInScene();
        }

        PrepareAndAddItemsToDropdown(relaisInScene.Select(o => new HBNode(o.HouseBasePath)).ToList());
    }

    private void AddDimmers(List<HBDimmer> dimmersInScene = null)
    {
        if (dimmersInScene == null)
        {
            dimmersInScene = GetDimmerNotInScene();
        }

        PrepareAndAddItemsToDropdown(dimmersInScene.Select(o => new HBNode(o.HouseBasePath)).ToList());
    }

    /// <summary>
    /// The item text shows the display name, with the entry name appended in brackets when the two
    /// differ; for example, display "Hall" and entry "D1" give "Hall (D1)". The item value is
    /// always the entry name, which Create_OnClick looks up with FindByName.
    /// </summary>
    private void PrepareAndAddItemsToDropdown(IEnumerable<HBNode> nodes)
    {
        foreach (var node in nodes)
        {
            string displayName = node.DisplayName;
            string entryName = node.EntryName;
            if(displayName!=entryName)
                displayName += " (" + entryName + ")";
            SelectDropdown.Items.Add(new ListItem(displayName, entryName));
        }
    }
    /// <summary>
    /// Returns the dimmers that are not flagged DontShowInScenes and whose EntryName matches no
    /// dimmer element Name in the scene. The comparison here is case-sensitive, unlike the matching
    /// in ApplyNowToSceneBtn_OnButtonWasClicked.
    /// </summary>
    private List<HBDimmer> GetDimmerNotInScene()
    {
        var dimmerNotInSceneList = new List<HBDimmer>();
        bool showInList;
        var dimmerList = HBDimmer.FindAll();
        foreach (var dimmer in dimmerList)
        {
            showInList = true;
            if (!dimmer.DontShowInScenes)
            {
                // The loop body only runs when at least one element matches, so it acts as an
                // existence test.
                foreach (var dimmerScene in Scene.DimmerScenes.Where(dimmerScene => dimmerScene.Name == dimmer.EntryName))
                {
                    showInList = false;
                }
                if (showInList)
                {
                    dimmerNotInSceneList.Add(dimmer);
                }
            }
        }
        return dimmerNotInSceneList;
    }
    /// <summary>
    /// Same filtering as for dimmers, applied to relais and the scene's relais elements.
    /// </summary>
    private List<HBRelais> GetRelaisNotInScene()
    {
        var relaisNotInSceneList = new List<HBRelais>();
        bool showInList;
        var relaisList = HBRelais.FindAll();
        foreach (var relais in relaisList)
        {
            showInList = true;
            if (!relais.DontShowInScenes)
            {
                foreach (var relaisScene in Scene.RelaisScenes.Where(relaisScene => relaisScene.Name == relais.EntryName))
                {
                    showInList = false;
                }
                if (showInList)
                {
                    relaisNotInSceneList.Add(relais);
                }
            }
        }
        return relaisNotInSceneList;
    }
    /// <summary>
    /// Same filtering as for dimmers, applied to shutters and the scene's shutter elements.
    /// </summary>
    private List<HBShutter> GetShutterNotInScene()
    {
        var shutterNotInSceneList = new List<HBShutter>();
        bool showInList;
        var shutterList = HBShutter.FindAll();
        foreach (var shutter in shutterList)
        {
            showInList = true;
            if (!shutter.DontShowInScenes)
            {
                foreach (var shutterScene in Scene.ShutterScenes.Where(shutterScene => shutterScene.Name == shutter.EntryName))
                {
                    showInList = false;
                }
                if (showInList)
                {
                    shutterNotInSceneList.Add(shutter);
                }
            }
        }
        return shutterNotInSceneList;
    }

    protected void Page_Load(object sender, EventArgs e)
    {


        // By now the hidden field holds its posted value, so the live flag reaches the element
        // controls that were created during Init with the unposted value.
        UpdateLiveStatus();
    }
    /// <summary>
    /// Builds one sharing control per API in the list; each API name and its paired bool go to
    /// GetElement, and that call's Allowed result becomes the control's initial state.
    /// </summary>
    private void InitSharing()
    {
        var share = new HBSharing();
        var sharings = new List<KeyValuePair<string, bool>>
        {
            new KeyValuePair<string, bool>("Alexa", true)
        };
        var shareStatus = new List<KeyValuePair<string, bool>>();
        foreach (var sh in sharings)
        {
            var api = sh.Key;
            var value = sh.Value;
            shareStatus.Add(new KeyValuePair<string, bool>(api, share.GetElement(api, HouseBaseType.Scene, Scene.EntryName, value).Allowed));
        }

        foreach (var apiShareStatus in shareStatus)
        {
            var t = (Panels_Computer_Assistants_Sharing_SharingBoolControl)LoadControl("../Sharing/SharingBoolControl.ascx");
            t.Api = apiShareStatus.Key;
            t.Hasrights = true;
            t.EntryName = Scene.EntryName;
            t.Type = "Sc";
            t.ApiAccessAllowed = apiShareStatus.Value;
            // Only the one listed API gets a link and link text; any other API would get empty
            // strings.
            t.LinkUrl = apiShareStatus.Key.Equals("Alexa") ? "https://alexa.amazon.de/spa/index.html#scenes" : "";
            t.LinkText = apiShareStatus.Key.Equals("Alexa") ? Resource.CONFIG_SHARING_ALEXA_LINK : "";

            ApiShareBoolPlaceHolder.Controls.Add(t);
        }

    }
    private void UpdateLiveStatus()
    {
        // The cast assumes the placeholder holds only SceneElementControl instances; any other
        // control added there would throw an InvalidCastException.
        foreach (Panels_Computer_Assistants_Scenes_SceneElementControl control in ScenePlaceHolder.Controls)
        {
            control.IsLive = IsLive;
        }
    }

    /// <summary>
    /// Adds one control per scene element, grouped as all dimmers, then all relais, then all
    /// shutters, each group sorted by Description. Every control gets the scene and the current
    /// live flag.
    /// </summary>
    private void AddSceneElements()
    {

        foreach (HBScene.DimmerScene dimmer in Scene.DimmerScenes.OrderBy(o => o.Description))
        {
            var dimmerControl = (Panels_Computer_Assistants_Scenes_SceneElementControl)LoadControl("SceneElementControl.ascx");
            dimmerControl.Description = dimmer.Description;
            dimmerControl.Dimmer = dimmer;
            dimmerControl.IsLive = IsLive;
            dimmerControl.Scene = Scene;
            ScenePlaceHolder.Controls.Add(dimmerControl);
        }
        foreach (HBScene.RelaisScene relais in Scene.RelaisScenes.OrderBy(o => o.Description))
        {
            var relaisControl = (Panels_Computer_Assistants_Scenes_SceneElementControl)LoadControl("SceneElementControl.ascx");
            relaisControl.Description = relais.Description;
            relaisControl.Relais = relais;
            relaisControl.IsLive = IsLive;
            relaisControl.Scene = Scene;
            ScenePlaceHolder.Controls.Add(relaisControl);
        }
        foreach (HBScene.ShutterScene shutter in Scene.ShutterScenes.OrderBy(o => o.Description))
        {
            var shutterControl = (Panels_Computer_Assistants_Scenes_SceneElementControl)LoadControl("SceneElementControl.ascx");
            shutterControl.Description = shutter.Description;
            shutterControl.Shutter = shutter;
            shutterControl.IsLive = IsLive;
            shutterControl.Scene = Scene;
            ScenePlaceHolder.Controls.Add(shutterControl);
        }
    }

    /// <summary>
    /// Opens the add panel and picks which list to show. If dimmers remain and "Dimmer" is
    /// selected, the list shows dimmers. If no dimmer remains, the selection switches to "Relais"
    /// when relais remain, otherwise to "Shutter" when shutters remain. For example, with no free
    /// dimmer, no free relais and two free shutters, "Shutter" is selected and both are listed.
    /// </summary>
    protected void AddNewSceneElement_OnClick(object sender, EventArgs e)
    {
        PanelAddElementToScene.Visible = true;

        var dimmerNotInScene = GetDimmerNotInScene();
        var anyDimmerToChoose = dimmerNotInScene.Any();

        var relaisNotInScene = GetRelaisNotInScene();
        var anyRelaisToChoose = relaisNotInScene.Any();

        var shutterNotInScene = GetShutterNotInScene();
        var anyShutterToChoose = shutterNotInScene.Any();

        if (anyDimmerToChoose && SelectButtons.GetSelected == "Dimmer")
        {
            SelectDropdown.Items.Clear();
            AddDimmers(dimmerNotInScene);
            return;
        }

        if (!anyDimmerToChoose)
        {
            if (anyRelaisToChoose)
            {
                SelectButtons.SetSelected = "Relais";
                SelectDropdown.Items.Clear();
                AddRelais(relaisNotInScene);
                return;
            }
        }

        if (!anyDimmerToChoose)
        {
            if (anyShutterToChoose)
            {
                SelectButtons.SetSelected = "Shutter";
                SelectDropdown.Items.Clear();
                AddShutters(shutterNotInScene);
                return;
            }
        }

        // Reached when all three lists are empty, or when dimmers remain but another type is
        // selected. Only the "Dimmer" selection refills here; otherwise the dropdown keeps its
        // current items.
        if (SelectButtons.GetSelected == "Dimmer")
        {
            SelectDropdown.Items.Clear();
            AddDimmers();
        }
    }


    protected void LiveButton_OnClick(object sender, EventArgs e)
    {
        // The toggle reads the posted hidden-field value, so it flips the state shown before the
        // click.
        IsLive = !IsLive;

        if (IsLive)
        {
                // Turning live mode on runs the scene once through the script runner. Turning it
                // off runs nothing and only updates the element controls.
                ScriptRunnerWrapper.RunScript(Scene, "RunScene \"" + Scene.EntryName + "\", 250");
        }

        UpdateLiveStatus();
    }

    protected void Page_PreRender(object sender, EventArgs e)
    {
        // Runs after all click handlers, so the button symbol and label colour reflect the final
        // live state of this request.
        SetLiveButton();
    }
    private void SetLiveButton()
    {
        if (IsLive)
        {
            newLive.BricksIButton.Symbol = "tmi-record-on";
            newLive.BricksIButton.SymbolColor = "red";
            LiveLabel.Attributes["style"] = "color:#ff3737";
        }
        else
        {
            newLive.BricksIButton.Symbol = "tmi-record-off";
            newLive.BricksIButton.SymbolColor = "white";
            LiveLabel.Attributes["style"] = "color:#ffffff";
        }

        newLive.BricksIButton.UpdateSymbolUrl();
    }

    protected void Cancel_OnClick(object sender, EventArgs e)
    {
        PanelAddElementToScene.Visible = false;
    }

    protected void Create_OnClick(object sender, EventArgs e)
    {

        // The selected value of the dropdown is an entry name (see PrepareAndAddItemsToDropdown).
        // If the device can no longer be found, nothing is added, but the page still redirects.
        switch (SelectButtons.GetSelected.ToLower())
        {
            case "dimmer":
                var dimmer = HBDimmer.FindByName(SelectDropdown.SelectedValue);
                if (dimmer != null)
                {
                    Scene.AddDimmer(dimmer.EntryName);
                }
                break;
            case "relais":
                var relais = HBRelais.FindByName(SelectDropdown.SelectedValue);
                if (relais != null)
                {
                    Scene.AddRelaisScene(relais.EntryName);
                }
                break;
            case "shutter":
                var shutter = HBShutter.FindByName(SelectDropdown.SelectedValue);
                if (shutter != null)
                {
                    Scene.AddShutterScene(shutter.EntryName);
                }
                break;
        }


        ScenePlaceHolder.Controls.Clear();
        AddSceneElements();

        // Reloading with showPopUp=true and addingMode set reopens the panel on the same type. For
        // example, after adding a relais, Init lowercases "Relais" and refills the list, now
        // without the relais just added.
        var url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "showPopUp", "true");
        url = Visi2Helper.ReplaceQueryStringValue(url, "addingMode", SelectButtons.GetSelected);
        Response.Redirect(url);
    }





    protected void BackButton_OnClick(object sender, EventArgs e)
    {
        GoBack();
    }
    /// <summary>
    /// The scene is deleted before leaving, so the target page no longer lists it.
    /// </summary>
    protected void ButtonDelete_OnClick(object sender, EventArgs e)
    {
        Scene.Delete();
        GoBack();
    }
    private void GoBack()
    {
        // The return address comes from the "BackAds" query value. If that value is missing or
        // fails IsLocalUrl, the user goes to the scene list.
        var backUrl = Visi2Helper.UrlDecode(Request.QueryString["BackAds"]);
        if (!IsLocalUrl(backUrl))
        {
            backUrl = "Scenes.aspx";
        }
        Response.Redirect(backUrl);
    }

    /// <summary>
    /// Rejects null or empty input, control characters, leading whitespace, and prefixes of "//",
    /// "/\" or "\". Anything else must then parse as a relative URI, so an absolute address with a
    /// scheme returns false.
    /// </summary>
    private static bool IsLocalUrl(string url)
    {
        if (string.IsNullOrEmpty(url) || url.Any(char.IsControl) || url.TrimStart() != url)
        {
            return false;
        }
        if (url.StartsWith("//") || url.StartsWith("/\\") || url.StartsWith("\\"))
        {
            return false;
        }
        Uri uri;
        return Uri.TryCreate(url, UriKind.Relative, out uri);
    }

    /// <summary>
    /// The description is written to the scene as soon as the text change is posted, separately
    /// from the save button.
    /// </summary>
    protected void DescriptionTextBox_OnTextChanged(object sender, EventArgs e)
    {
        Scene.Description = DescriptionTextBox.Text;
    }

    /// <summary>
    /// Copies each device's current state into its scene element, then reloads the page so the
    /// element controls show the new values. Elements whose device is no longer found are dropped
    /// from the scene, and the rebuilt lists are ordered by Name.
    /// </summary>
    protected void ApplyNowToSceneBtn_OnButtonWasClicked(object sender, EventArgs e)
    {

        var dimmerScenes = Scene.DimmerScenes;
                if (dimmerScenes.Any())
        {
            var dimmers = HBDimmer.FindAll();

            var dimmerSceneList = new List<HBScene.DimmerScene>();

            foreach (var dimmerScene in dimmerScenes.OrderBy(o => o.Name))
            {
                // The match here ignores case. A scene element named "d1" therefore takes its
                // values from a device with entry "D1", and is kept in the scene.
                if (dimmers.Any(o => o.EntryName.Equals(dimmerScene.Name, StringComparison.CurrentCultureIgnoreCase)))
                {
                    var dim =
                        dimmers.First(o => o.EntryName.Equals(dimmerScene.Name, StringComparison.CurrentCultureIgnoreCase));

                            // CV copies only the colour temperature, RGB only the three colour
                            // channels, and RGBCV both. Any other colour type copies no colour,
                            // but the brightness value below is copied in every case.
                            switch (dim.ColorChanger)
                            {
                                case HBDimmer.ColorType.CV:
                                    dimmerScene.ColorTemperature = dim.ProcTemperature;
                                    break;
                                case HBDimmer.ColorType.RGB:
                                    dimmerScene.ColorRed = dim.ProcColorR;
                                    dimmerScene.ColorGreen = dim.ProcColorG;
                                    dimmerScene.ColorBlue = dim.ProcColorB;
                                    break;
                                case HBDimmer.ColorType.RGBCV:
                                    dimmerScene.ColorRed = dim.ProcColorR;
                                    dimmerScene.ColorGreen = dim.ProcColorG;
                                    dimmerScene.ColorBlue = dim.ProcColorB;
                                    dimmerScene.ColorTemperature = dim.ProcTemperature;
                                    break;
                            }

                            dimmerScene.Value = dim.ProcValue;

                    dimmerSceneList.Add(dimmerScene);

                }
            }
            // Assigning the rebuilt list removes elements that had no matching dimmer.
            Scene.DimmerScenes = dimmerSceneList;
        }

        var relaisScenes = Scene.RelaisScenes;
        if (relaisScenes.Any())
        {
            var rels = HBRelais.FindAll();

            var relaisSceneList = new List<HBScene.RelaisScene>();
            foreach (var relaisScene in relaisScenes.OrderBy(o => o.Name))
            {
                if (rels.Any(o => o.EntryName.Equals(relaisScene.Name, StringComparison.CurrentCultureIgnoreCase)))
                {
                    // The relais's current on/off value becomes the element's stored state.
                    relaisScene.IsOn =
                        rels.First(o => o.EntryName.Equals(relaisScene.Name, StringComparison.CurrentCultureIgnoreCase))
                            .ProcValue;

                    relaisSceneList.Add(relaisScene);

                }
            }
            Scene.RelaisScenes = relaisSceneList;
        }

        var shutterScenes = Scene.ShutterScenes;

        if (shutterScenes.Any())
        {
            var shutters = HBShutter.FindAll();

            var shutterSceneList = new List<HBScene.ShutterScene>();

            foreach (var shutterScene in shutterScenes.OrderBy(o => o.Name))
            {
                if (shutters.Any(o => o.EntryName.Equals(shutterScene.Name, StringComparison.CurrentCultureIgnoreCase)))
                {
                    var shutter =
                        shutters.First(
                            o => o.EntryName.Equals(shutterScene.Name, StringComparison.CurrentCultureIgnoreCase));

                    // Both the current height and the current blinds position are captured.
                    shutterScene.Height = shutter.ActHeight;
                    shutterScene.Blinds = shutter.ActLamPos;

                    shutterSceneList.Add(shutterScene);

                }
            }
            Scene.ShutterScenes = shutterSceneList;
        }

        // Reloading the raw URL rebuilds the page from the updated scene.
        Response.Redirect(Request.RawUrl);
    }

    /// <summary>
    /// Stores the selected room and the on/off programs, then refreshes both program image panels.
    /// The description is not saved here; it is saved by its own text-change handler.
    /// </summary>
    protected void ButtonSave_OnButtonWasClicked(object sender, EventArgs e)
    {
        Scene.Room = RoomAssign.CurrentSelected;
        Scene.PrgOn = ScenePrgOn.Program;
        Scene.PrgOff = ScenePrgOff.Program;
        ScenePrgOn.UpdateImagePanel();
        ScenePrgOff.UpdateImagePanel();

        // The startup script calls hideConfig on the client once the response loads.
        ScriptManager.RegisterStartupScript(Page, GetType(), "hideCOnfig", "hideConfig();", true);

    }
}
