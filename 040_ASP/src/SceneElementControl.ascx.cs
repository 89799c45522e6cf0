/*
 * Edits a single dimmer, relay or shutter entry of an HBScene inside a scene popup. Page_Load
 * picks the kind from whichever of Dimmer, Relais or Shutter is set, checking them in that order.
 * It removes the panels of the other kinds and seeds the controls from the stored entry on the
 * first request only. Each event handler writes the control's value into that entry. When IsLive
 * is set, it also runs a script against the real device. It then replaces the entry in the scene's
 * list by name and refreshes the smart icon through a startup script. The host must set Scene and
 * one element property before Page_Load, because the handlers rely on both.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Xml.Linq;
using altaVio;
using altaVio.Graphics;
using HouseBaseData;
using HouseBaseData.Controls;
using global::ScriptRunner;
using HouseBaseData.Actors;

public partial class Panels_Computer_Assistants_Scenes_SceneElementControl : System.Web.UI.UserControl {
    /// <summary>
    /// The type, smarticon, lampos and height keys are joined onto this base in UpdateIconUrl to
    /// build the shutter icon address.
    /// </summary>
    public const string MapElementUrl = "/Visi2/_Library/MapElement.aspx?";
    public const string MapParamType = "type";
    public const string MapParamSmartIconType = "smarticon";
    public const string MapParamShutterLamPos = "lampos";
    public const string MapParamShutterHeight = "height";
    public const string MapParamShutterLamPos180 = "lampos180";
    public const string MapParamShutterLocked = "locked";

    /// <summary>
    /// Keeps the open or closed state of the element in the page, so it survives postbacks as the
    /// text "True" or "False".
    /// </summary>
    protected HiddenField HiddenFieldIsControlOpen;
    protected UserControls_Map_MapControl MapControl;
    protected UpdatePanel IconUpdatePanel;
    protected HtmlGenericControl DivSmartIcon;
    protected Label DescriptionLabel;
    protected UserControls_Button DeleteSceneElementButton;

    protected DropDownList TreatAsColorType;
    protected UserControls_Slider DimmerValueSlider;
    protected UserControls_Slider DimmerHueSlider;
    protected UserControls_Slider DimmerSatSlider;
    protected UserControls_Slider DimmerColorTemperatureSlider;
    protected Panel dimmerSliderPanel;
    protected UpdatePanel DimmerSliderUpdatePanel;
    protected Panel ExtraDimmer;

    protected UserControls_Config_BoolControl RelaisBool;
    protected Panel ExtraRelais;

    protected UserControls_Slider ShutterHeightSlider;
    protected HtmlGenericControl DivHeight;
    protected UserControls_Button ShutterButtonLamPos100;
    protected UserControls_Button ShutterButtonLamPos75;
    protected UserControls_Button ShutterButtonLamPos50;
    protected UserControls_Button ShutterButtonLamPos25;
    protected UserControls_Button ShutterButtonLamPos00;
    protected HtmlGenericControl DivLamPos;
    protected Panel ExtraShutter;

    protected Panel ExtraControls;
    protected Panel MainPanel;

    protected new System.Web.Profile.DefaultProfile Profile {
        get { return (System.Web.Profile.DefaultProfile) Context.Profile; }
    }
    protected new ASP.global_asax ApplicationInstance {
        get { return (ASP.global_asax) Context.ApplicationInstance; }
    }


    /// <summary>
    /// An empty or unparseable hidden value reads as false, so a fresh control starts closed.
    /// </summary>
    public bool IsOpen {
        get {
            bool isOpen= false;
            bool.TryParse(HiddenFieldIsControlOpen.Value, out isOpen);
            return isOpen;
        }
        set { HiddenFieldIsControlOpen.Value = value.ToString(); }
    }

    public string Description { get; set; }
    /// <summary>
    /// When true, every change handler also sends the new value to the device through
    /// ScriptRunnerWrapper, besides storing it in the scene.
    /// </summary>
    public bool IsLive { get; set; }

    /// <summary>
    /// One of these three is expected to be set. Page_Load and UpdateIconUrl test Dimmer first,
    /// then Relais, then Shutter, so the first non-null one decides the layout.
    /// </summary>
    public HBScene.DimmerScene Dimmer { get; set; }
    public HBScene.RelaisScene Relais { get; set; }
    public HBScene.ShutterScene Shutter { get; set; }

    /// <summary>
    /// The handlers read this scene's element lists and assign them back as new lists after each
    /// change.
    /// </summary>
    public HBScene Scene { get; set; }

    protected void Page_Load(object sender, System.EventArgs e) {
        DescriptionLabel.Text = Description;
        // The confirm call is appended to any client script already on the button. The trailing
        // "return false" stops the click from posting back by itself.
        DeleteSceneElementButton.OnClientClick = DeleteSceneElementButton.OnClientClick + "altavioConfirm(this, '" + Visi2Helper.UrlEncode(Resources.Resource.MSG_CONFIRM_DELETE_SCENE_ELEMENT) + "'); return false;";

        // This only records whether one of the three kinds matched, so the icon is refreshed.
        // UpdateIconUrl looks up its own node.
        HBNode node = null;

        if (Dimmer != null) {
            MainPanel.CssClass += " Dimmer";
            Remove(ExtraRelais);
            Remove(ExtraShutter);

            HBDimmer dimmer = HBDimmer.FindByName(Dimmer.Name);
            node = dimmer;
            // The temperature range is copied from the device on every request, before the
            // first-request seeding below sets the slider value inside it.
            DimmerColorTemperatureSlider.MinVal = dimmer.MinTemperature;
            DimmerColorTemperatureSlider.MaxVal = dimmer.MaxTemperature;

            // On postbacks the controls already hold the user's posted values, and seeding again
            // would overwrite them.
            if (!IsPostBack) {
                TreatAsColorType.Items.Clear();

                // The offered modes follow the device: RGBW gives temperature and brightness,
                // temperature, or brightness. RGB gives color and brightness, color, or
                // brightness. TunableWhite gives all five modes. Any other type gives brightness
                // only. Item values are enum names, so Enum.TryParse maps them back later.
                switch (dimmer.ColorChanger) {
                    case HBDimmer.ColorType.RGBW:
                        TreatAsColorType.Items.Add(new ListItem(Resources.Resource.CONFIG_SCENE_DIMMER_COLORTEMPERATUREANDBRIGHTNESS,
                            HBScene.DimmerScene.TreatColorType.ColorTemperatureAndBrightness.ToString()));
                        TreatAsColorType.Items.Add(new ListItem(Resources.Resource.CONFIG_SCENE_DIMMER_COLORTEMPERATURE,
                            HBScene.DimmerScene.TreatColorType.ColorTemperature.ToString()));
                        TreatAsColorType.Items.Add(new ListItem(Resources.Resource.CONFIG_SCENE_DIMMER_BRIGHTNESS,
                            HBScene.DimmerScene.TreatColorType.Brightness.ToString()));
                        break;
                    case HBDimmer.ColorType.RGB:
                        TreatAsColorType.Items.Add(new ListItem(Resources.Resource.CONFIG_SCENE_DIMMER_COLORBRIGHTNESS,
                            HBScene.DimmerScene.TreatColorType.ColorAndBrightness.ToString()));
                        TreatAsColorType.Items.Add(new ListItem(Resources.Resource.CONFIG_SCENE_DIMMER_COLOR,
                            HBScene.DimmerScene.TreatColorType.Color.ToString()));
                        TreatAsColorType.Items.Add(new ListItem(Resources.Resource.CONFIG_SCENE_DIMMER_BRIGHTNESS,
                            HBScene.DimmerScene.TreatColorType.Brightness.ToString()));
                        break;
                    case HBDimmer.ColorType.TunableWhite:
                        TreatAsColorType.Items.Add(new ListItem(Resources.Resource.CONFIG_SCENE_DIMMER_COLORBRIGHTNESS,
                            HBScene.DimmerScene.TreatColorType.ColorAndBrightness.ToString()));
                        TreatAsColorType.Items.Add(new ListItem(Resources.Resource.CONFIG_SCENE_DIMMER_COLOR,
                            HBScene.DimmerScene.TreatColorType.Color.ToString()));
                        TreatAsColorType.Items.Add(new ListItem(Resources.Resource.CONFIG_SCENE_DIMMER_COLORTEMPERATUREANDBRIGHTNESS,
                            HBScene.DimmerScene.TreatColorType.ColorTemperatureAndBrightness.ToString()));
                        TreatAsColorType.Items.Add(new ListItem(Resources.Resource.CONFIG_SCENE_DIMMER_COLORTEMPERATURE,
                            HBScene.DimmerScene.TreatColorType.ColorTemperature.ToString()));
                        TreatAsColorType.Items.Add(new ListItem(Resources.Resource.CONFIG_SCENE_DIMMER_BRIGHTNESS,
                            HBScene.DimmerScene.TreatColorType.Brightness.ToString()));
                        break;
                    default:
                        TreatAsColorType.Items.Add(new ListItem(Resources.Resource.CONFIG_SCENE_DIMMER_BRIGHTNESS,
                            HBScene.DimmerScene.TreatColorType.Brightness.ToString()));
                        break;
                }

                // If the stored mode is not offered for this device, for example Color on an RGBW
                // dimmer, the first option is shown. Dimmer.TreatAsColorType itself is left
                // unchanged here.
                ListItem item = TreatAsColorType.Items.FindByValue(Dimmer.TreatAsColorType.ToString());
                if (item != null) {
                    item.Selected = true;
                } else {
                    TreatAsColorType.SelectedIndex = 0;
                }

                DimmerValueSlider.ActualVal = Dimmer.Value;
                if (dimmer.ColorChanger == HBDimmer.ColorType.RGB || dimmer.ColorChanger == HBDimmer.ColorType.TunableWhite) {
                    double h;
                    double s;
                    double v;
                    // The stored RGB is split into HSV. The hue is truncated to int and the
                    // saturation is scaled to the slider's 0..255 range, so 0.5 becomes 127. The v
                    // part is dropped because brightness comes from Dimmer.Value.
                    ColorCalculations.ColorToHSV(System.Drawing.Color.FromArgb(Dimmer.ColorRed, Dimmer.ColorGreen, Dimmer.ColorBlue),
                        out h, out s, out v);

                    DimmerHueSlider.ActualVal = (int)h;
                    DimmerSatSlider.ActualVal = (int)(s * 255);
                }
                if (dimmer.ColorChanger == HBDimmer.ColorType.RGBW || dimmer.ColorChanger == HBDimmer.ColorType.TunableWhite) {
                    // The temperature slider is seeded from the value stored in the scene element.
                    DimmerColorTemperatureSlider.ActualVal = Dimmer.ColorTemperature;
                }
            }

            // This runs on postbacks too, so slider visibility always follows the currently
            // selected mode. It also refreshes the icon.
            UpdateDimmerControls();
        } else if (Relais != null) {
            MainPanel.CssClass += " Relais";
            node = new HBNode(HBRelais.FindByName(Relais.Name));
            Remove(ExtraDimmer);
            Remove(ExtraShutter);

            if (!IsPostBack) {
                RelaisBool.BoolValue = Relais.IsOn;
            }
        } else if (Shutter != null) {
            node = new HBNode(HBShutter.FindByName(Shutter.Name));
            MainPanel.CssClass += " Shutter";
            Remove(ExtraDimmer);
            Remove(ExtraRelais);
            // Marks the blind-position button that matches the stored Blinds value before the
            // height is seeded.
            SetShutterPressed();

            if (!IsPostBack) {
                ShutterHeightSlider.ActualVal = Shutter.Height;
            }
        }

        if (node != null) {
            // The "PageLoad" suffix gives this startup script a key different from the one a
            // handler registers in the same request. ASP.NET ignores a second registration with
            // the same type and key.
            UpdateIconUrl("PageLoad");
        }
    }

    /// <summary>
    /// Takes another element kind's controls out of the tree. Their update panel registered with the
    /// ScriptManager in its Init and Mono keeps it: made conditional, it is no longer named in a
    /// partial answer's panels to refresh, which the browser would look for in vain.
    /// </summary>
    private static void Remove(Panel extra) {
        foreach (UpdatePanel panel in extra.Controls.OfType<UpdatePanel>()) {
            panel.UpdateMode = UpdatePanelUpdateMode.Conditional;
        }
        // Detaches the panel from its parent, so none of its controls render or take part in later
        // events of this request.
        extra.Parent.Controls.Remove(extra);
    }

    /// <summary>
    /// Shows only the sliders that the selected mode needs. If the selection does not parse as a
    /// mode, the visibility and the icon are left as they were.
    /// </summary>
    private void UpdateDimmerControls() {
        HBScene.DimmerScene.TreatColorType treatAs;
        if (Enum.TryParse(TreatAsColorType.SelectedValue, out treatAs)) {
            switch (treatAs) {
                case HBScene.DimmerScene.TreatColorType.Brightness:
                    DimmerValueSlider.Visible = true;
                    DimmerHueSlider.Visible = false;
                    DimmerSatSlider.Visible = false;
                    DimmerColorTemperatureSlider.Visible = false;
                    break;
                case HBScene.DimmerScene.TreatColorType.Color:
                    DimmerValueSlider.Visible = false;
                    DimmerHueSlider.Visible = true;
                    DimmerSatSlider.Visible = true;
                    DimmerColorTemperatureSlider.Visible = false;

                    // The saturation track is tinted with the pure hue at full saturation and
                    // value, so hue 0 gives a red track.
                    DimmerSatSlider.ProgressColor = ColorCalculations.ConvertColorToRGBHexString(ColorCalculations.ColorFromHSV(DimmerHueSlider.ActualVal, 1, 1));

                    break;
                case HBScene.DimmerScene.TreatColorType.ColorAndBrightness:
                    DimmerValueSlider.Visible = true;
                    DimmerHueSlider.Visible = true;
                    DimmerSatSlider.Visible = true;
                    DimmerColorTemperatureSlider.Visible = false;

                    DimmerSatSlider.ProgressColor = ColorCalculations.ConvertColorToRGBHexString(ColorCalculations.ColorFromHSV(DimmerHueSlider.ActualVal, 1, 1));

                    break;
                case HBScene.DimmerScene.TreatColorType.ColorTemperature:
                    DimmerValueSlider.Visible = false;
                    DimmerHueSlider.Visible = false;
                    DimmerSatSlider.Visible = false;
                    DimmerColorTemperatureSlider.Visible = true;

                    break;
                case HBScene.DimmerScene.TreatColorType.ColorTemperatureAndBrightness:
                    DimmerValueSlider.Visible = true;
                    DimmerHueSlider.Visible = false;
                    DimmerSatSlider.Visible = false;
                    DimmerColorTemperatureSlider.Visible = true;

                    break;
                default:
                    DimmerValueSlider.Visible = false;
                    DimmerHueSlider.Visible = false;
                    DimmerSatSlider.Visible = false;
                    DimmerColorTemperatureSlider.Visible = false;
                    break;
            }

            UpdateIconUrl();
        }
    }

    protected void DimmerValueSlider_OnChange(object sender, EventArgs e) {
        // The slider value is rounded up, so 127.2 is stored as 128.
        Dimmer.Value = (int) Math.Ceiling(DimmerValueSlider.ActualVal);
        if (IsLive) {
            var node = new HBNode(Dimmer.HouseBasePath);
            ScriptRunnerWrapper.RunScript(node, script: "SetDimmerValue \"" + node.EntryName + "\", " + Dimmer.Value + ", 250");
        }
        // Drops every entry with the same Name and appends the edited one. This leaves one entry
        // per dimmer name and moves it to the end. The new list is assigned so the scene's setter
        // receives it.
        var dimmers = Scene.DimmerScenes.Where(dimmer => dimmer.Name != Dimmer.Name).ToList();
        dimmers.Add(Dimmer);
        Scene.DimmerScenes = dimmers;

        UpdateIconUrl();
        // Re-renders the slider panel in the partial answer, so visibility and track-color changes
        // show up.
        DimmerSliderUpdatePanel.Update();
    }
    protected void DimmerColorSlider_OnClick(object sender, EventArgs e) {
        // The hue and saturation sliders share this handler, so a change to either recomputes the
        // whole color.
        CalculateColorFromSlider();
    }
    protected void DimmerColorTemperatureSlider_OnClick(object sender, EventArgs e) {
        // Same round-up as the brightness slider. The value is sent to the device only when
        // IsLive.
        Dimmer.ColorTemperature = (int) Math.Ceiling(DimmerColorTemperatureSlider.ActualVal);
        if (IsLive) {
            var node = new HBNode(Dimmer.HouseBasePath);
            ScriptRunnerWrapper.RunScript(node,
                script: "SetDimmerColorTemperature \"" + node.EntryName + "\", " + Dimmer.ColorTemperature + ", 250");
        }
        var dimmers = Scene.DimmerScenes.Where(dimmer => dimmer.Name != Dimmer.Name).ToList();
        dimmers.Add(Dimmer);
        Scene.DimmerScenes = dimmers;

        UpdateIconUrl();
        DimmerSliderUpdatePanel.Update();
    }
    /// <summary>
    /// Stores the chosen mode and rearranges the sliders. Unlike the slider handlers, it sends
    /// nothing to the device even when IsLive.
    /// </summary>
    protected void TreatAsColorType_OnTextChanged(object sender, EventArgs e) {
        HBScene.DimmerScene.TreatColorType treatAs;
        if (Enum.TryParse(TreatAsColorType.SelectedValue, out treatAs)) {
            Dimmer.TreatAsColorType = treatAs;
        }

        UpdateDimmerControls();
        var dimmers = Scene.DimmerScenes.Where(dimmer => dimmer.Name != Dimmer.Name).ToList();
        dimmers.Add(Dimmer);
        Scene.DimmerScenes = dimmers;
    }

    private void CalculateColorFromSlider() {
        // The color is built at full value. The saturation slider's 0..255 is mapped to 0..1, so
        // 255 gives 1.0 and 127 gives about 0.5. Brightness is kept separately in Value.
        var col = ColorCalculations.ColorFromHSV(DimmerHueSlider.ActualVal, DimmerSatSlider.ActualVal / 255d, 1);
        Dimmer.ColorRed = col.R;
        Dimmer.ColorGreen = col.G;
        Dimmer.ColorBlue = col.B;
        // Brightness is saved from the value slider even when that slider is hidden in the current
        // mode.
        Dimmer.Value = (int) Math.Ceiling(DimmerValueSlider.ActualVal);
        HBScene.DimmerScene.TreatColorType treatAs;
        if (Enum.TryParse(TreatAsColorType.SelectedValue, out treatAs)) {
            Dimmer.TreatAsColorType = treatAs;
        }
        if (IsLive) {
            var node = new HBNode(Dimmer.HouseBasePath);
            ScriptRunnerWrapper.RunScript(node,
                script: "SetDimmerRGBColor \"" + node.EntryName + "\", " + col.R + ", " + col.G + ", " + col.B + ", " + 250);
        }
        var dimmers = Scene.DimmerScenes.Where(dimmer => dimmer.Name != Dimmer.Name).ToList();
        dimmers.Add(Dimmer);
        Scene.DimmerScenes = dimmers;

        // Here the track shows the actual chosen color, including its saturation, unlike the
        // full-saturation tint set in UpdateDimmerControls.
        DimmerSatSlider.ProgressColor = ColorCalculations.ConvertColorToRGBHexString(col);
        DimmerSliderUpdatePanel.Update();

        UpdateIconUrl();
    }

    protected void RelaisBool_OnClick(object sender, EventArgs e) {
        // The stored state follows the toggle. The live device gets RelaisOn or RelaisOff to
        // match.
        Relais.IsOn = RelaisBool.BoolValue;
        if (IsLive) {
            var node = new HBNode(Relais.HouseBasePath);
            if (Relais.IsOn) {
                ScriptRunnerWrapper.RunScript(node, script: "RelaisOn \"" + node.EntryName + "\"");
            } else {
                ScriptRunnerWrapper.RunScript(node, script: "RelaisOff \"" + node.EntryName + "\"");
            }
        }
        // Same replace-by-name step as for dimmers, keeping one relay entry per name.
        var relays = Scene.RelaisScenes.Where(relay => relay.Name != Relais.Name).ToList();
        relays.Add(Relais);
        Scene.RelaisScenes = relays;

        UpdateIconUrl();
    }

    /// <summary>
    /// Builds the icon address for the current kind and points the map control at the device's
    /// path. It then asks the browser to run updateElement on the icon div with that address. The
    /// id argument makes the script key unique.
    /// </summary>
    private void UpdateIconUrl(string id = "") {
        var iconUrl = string.Empty;
        HBNode node = null;
        if (Dimmer != null) {
            node = new HBNode(HBDimmer.FindByName(Dimmer.Name));
            HBDimmer dimmer = new HBDimmer(node);
            if (Dimmer.TreatAsColorType == HBScene.DimmerScene.TreatColorType.Brightness) {
                // Brightness is passed divided by 3, so a slider value of 255 gives 85.
                iconUrl = SmartIconHelper.CreateSmartIcon(PopUpType.Dimmer, dimmer.SmartIconType, DimmerValueSlider.ActualVal / 3);
            } else {
                var color = System.Drawing.Color.FromArgb(255, Dimmer.ColorRed, Dimmer.ColorGreen, Dimmer.ColorBlue);
                // An all-black stored color, whose Name is "ff000000", falls back to the color
                // currently set on the hue and saturation sliders at full value.
                if (color.Name.Equals("ff000000")) {
                    color = ColorCalculations.ColorFromHSV(DimmerHueSlider.ActualVal, DimmerSatSlider.ActualVal / 255.0, 1);
                }
                iconUrl = SmartIconHelper.CreateSmartIcon(PopUpType.Dimmer, dimmer.SmartIconType, DimmerValueSlider.ActualVal / 3, ColorCalculations.ConvertColorToRGBHexString(color));
            }
        } else if (Relais != null) {
            node = new HBNode(HBRelais.FindByName(Relais.Name));
            HBRelais relay = new HBRelais(node);

            // A relay that is on is drawn with 255 and one that is off with 0.
            iconUrl = SmartIconHelper.CreateSmartIcon(PopUpType.Relais, relay.SmartIconType, Relais.IsOn ? 1 * 255 : 0);
        } else if (Shutter != null) {
            node = new HBNode(HBShutter.FindByName(Shutter.Name));
            // Re-marks the matching blind-position button before the address is built.
            SetShutterPressed();

            // Blinds 127 and Height 50 give MapElementUrl followed by
            // type=Shutter&smarticon=shutter&lampos=127&height=50&actheight=50.
            iconUrl = MapElementUrl + MapParamType + "=" + PopUpType.Shutter + "&" +
                MapParamSmartIconType + "=shutter" + "&" +
                MapParamShutterLamPos + "=" + Shutter.Blinds + "&" +
                MapParamShutterHeight + "=" + Shutter.Height + "&" +
                "actheight=" + Shutter.Height;
        }

        if (node != null) {
            MapControl.Directory = node.HouseBasePath;
            ScriptManager.RegisterStartupScript(Page, typeof(string), "updateElement" + DivSmartIcon.ClientID + id, "updateElement('" + DivSmartIcon.ClientID + "', '" + iconUrl + "');", true);
        }
    }

    protected void ShutterHeightSlider_OnClick(object sender, System.EventArgs e) {
        // Height is rounded up like the dimmer values and sent as SetShutterHeight only when
        // IsLive.
        Shutter.Height = (int) Math.Ceiling(ShutterHeightSlider.ActualVal);

        if (IsLive) {
            var node = new HBNode(Shutter.HouseBasePath);
            ScriptRunnerWrapper.RunScript(node, script: "SetShutterHeight \"" + node.EntryName + "\", " + Shutter.Height);
        }
        UpdateShutterScene();
    }
    protected void ShutterButtonLamPos100_OnClick(object sender, System.EventArgs e) {
        // The five buttons store 255, 192, 127, 64 and 0. These are exactly the values
        // SetShutterPressed recognises.
        Shutter.Blinds = 255;

        SetShutterBlinds();
    }
    protected void ShutterButtonLamPos75_OnClick(object sender, System.EventArgs e) {
        Shutter.Blinds = 192;

        SetShutterBlinds();
    }
    protected void ShutterButtonLamPos50_OnClick(object sender, System.EventArgs e) {
        Shutter.Blinds = 127;

        SetShutterBlinds();
    }
    protected void ShutterButtonLamPos25_OnClick(object sender, System.EventArgs e) {
        Shutter.Blinds = 64;

        SetShutterBlinds();
    }
    protected void ShutterButtonLamPos00_OnClick(object sender, System.EventArgs e) {
        Shutter.Blinds = 0;

        SetShutterBlinds();
    }

    /// <summary>
    /// Shared by the five position buttons. It sends the position to the device when IsLive, then
    /// stores it and refreshes the buttons and icon.
    /// </summary>
    private void SetShutterBlinds() {
        if (IsLive) {
            var node = new HBDevice(Shutter.HouseBasePath);
            ScriptRunnerWrapper.RunScript(node, script: "SetShutterLamPos \"" + node.EntryName + "\", " + Shutter.Blinds);
        }
        UpdateShutterScene();
    }

    /// <summary>
    /// Replaces the shutter entry by name, then clears all five buttons before SetShutterPressed,
    /// so at most one stays pressed.
    /// </summary>
    private void UpdateShutterScene() {
        var shutters = Scene.ShutterScenes.Where(shutter => shutter.Name != Shutter.Name).ToList();
        shutters.Add(Shutter);
        Scene.ShutterScenes = shutters;

        ShutterButtonLamPos00.Pressed = false;
        ShutterButtonLamPos25.Pressed = false;
        ShutterButtonLamPos50.Pressed = false;
        ShutterButtonLamPos75.Pressed = false;
        ShutterButtonLamPos100.Pressed = false;

        SetShutterPressed();

        UpdateIconUrl();
    }

    /// <summary>
    /// Only the five exact button values match. Any other Blinds value, such as 100, leaves every
    /// button unpressed.
    /// </summary>
    private void SetShutterPressed() {
        switch (Shutter.Blinds) {
            case 0:
                ShutterButtonLamPos00.Pressed = true;
                break;
            case 64:
                ShutterButtonLamPos25.Pressed = true;
                break;
            case 127:
                ShutterButtonLamPos50.Pressed = true;
                break;
            case 192:
                ShutterButtonLamPos75.Pressed = true;
                break;
            case 255:
                ShutterButtonLamPos100.Pressed = true;
                break;
        }
    }

    /// <summary>
    /// Removes each element that is set from the scene by its name. It then reloads the same
    /// address with showPopUp set to false and addingMode emptied, which closes the popup.
    /// </summary>
    protected void DeleteSceneElementButton_OnClick(object sender, EventArgs e) {
        if (Dimmer != null) {
            Scene.RemoveDimmerFromScene(Dimmer.Name);
        }
        if (Relais != null) {
            Scene.RemoveRelaisFromScene(Relais.Name);
        }
        if (Shutter != null) {
            Scene.RemoveShutterFromScene(Shutter.Name);
        }

        string url = Visi2Helper.ReplaceQueryStringValue(Request.RawUrl, "showPopUp", "false");
        url = Visi2Helper.ReplaceQueryStringValue(url, "addingMode", "");
        Response.Redirect(url);
    }
}
