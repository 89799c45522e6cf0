/*
 * Renders a pop-up palette of icon buttons, grouped into eleven sections, for picking an icon in
 * the browser. Each section has its own placeholder and its own loader method. Every loader turns
 * a fixed list of icon names into div panels through AddBtn, which gives each panel a class built
 * from the prefix, the name and shared layout classes, plus a client-side onclick handler. Panels
 * created at run time are gone after a postback, so Page_PreRender clears and rebuilds every
 * section on each request unless ManualLoading is set. With ManualLoading true the host decides
 * the timing and must call ClearIcons before LoadIcons itself, or each section fills twice.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.Security;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;

public partial class UserControls_IconSelecterPopUp : System.Web.UI.UserControl
{
    /// <summary>
    /// Client-side handler written verbatim into each panel's onclick attribute. In it, this is the
    /// clicked div, and $(this) wraps it with jQuery before passing it to selectedIcon, so a
    /// selection is handled in the browser without posting back. selectedIcon must exist on the
    /// page when a panel is clicked, or the click raises a script error.
    /// </summary>
    private const string Onclick = "selectedIcon($(this))";
    /// <summary>
    /// Inline style shared by every panel: a dark #222 background and a fixed 35px height, so all
    /// buttons have the same height in each row.
    /// </summary>
    private const string Style = "background-color:#222;height:35px";
    /// <summary>
    /// Layout classes appended after the icon class. The leading space is required: without it the
    /// icon class and col-1 would merge into one token, e.g. "tmi-suncol-1". col-1, mb-2 and
    /// text-center are Bootstrap grid and spacing utilities that give each button one twelfth of a
    /// Bootstrap row's width, a bottom margin and centered content.
    /// </summary>
    private const string Classes = " col-1 mb-2 bootstrapBtn text-center font-25";
    /// <summary>
    /// Put in front of every icon name to form the icon's CSS class, so AddBtn("sun") gives the
    /// class "tmi-sun". Names are used verbatim, with no trimming or case change.
    /// </summary>
    private const string PreFix = "tmi-";
    /// <summary>
    /// When false, the default for a bool, Page_PreRender rebuilds all sections automatically. When
    /// true, nothing is loaded unless the host calls ClearIcons and then LoadIcons. It is a plain
    /// auto-property that is not kept in view state, so it is false again on each new request and
    /// must be set every time, before PreRender runs.
    /// </summary>
    public bool ManualLoading { get; set; }
    /// <summary>
    /// Runs in the PreRender phase, after postback event handlers have run, so a handler that sets
    /// ManualLoading during the same request still changes what happens here.
    /// </summary>
    protected void Page_PreRender(object sender, EventArgs e)
    {
        // Controls added at run time are not recreated by ASP.NET on postback. After a postback
        // the placeholders start empty, so this method clears and refills them on every request.
        if (!ManualLoading)
        {
            // Clearing first keeps the rebuild repeatable. If something filled the placeholders
            // earlier in the same request, such as a manual LoadIcons call, every button would
            // otherwise appear twice.
            ClearIcons();
            LoadIcons();
        }
    }
    /// <summary>
    /// Fills each of the eleven placeholders from its loader. Loaders only append and never clear,
    /// so this must follow ClearIcons or run on empty placeholders. Two calls in a row double every
    /// section, e.g. power goes from 12 panels to 24. The call order only sets the build order:
    /// each loader writes to its own placeholder, so where a section appears depends on that
    /// placeholder's place in the layout, not on this sequence. One full run creates 378 panels: 60
    /// + 30 + 48 + 58 + 36 + 24 + 14 + 30 + 12 + 42 + 24.
    /// </summary>
    public void LoadIcons()
    {
        LoadGeneralIcons();
        LoadMeteoIcons();
        LoadSceneIcons();
        LoadMediaIcons();
        LoadMessageIcons();
        LoadShutterIcons();
        LoadDimmerIcons();
        LoadAlarmIcons();
        LoadPowerIcons();
        LoadDirectionIcons();
        LoadDeviceIcons();
    }
    /// <summary>
    /// Empties the same eleven placeholders that LoadIcons fills, removing every child control,
    /// including any the loaders did not add. Both methods must list the same placeholders. A
    /// placeholder that LoadIcons fills but this method does not clear would duplicate its buttons
    /// on each rebuild.
    /// </summary>
    public void ClearIcons()
    {
        GeneralIconPlaceHolder.Controls.Clear();
        MeteoPlaceHolder.Controls.Clear();
        ScenePlaceHolder.Controls.Clear();
        MediaPlaceHolder.Controls.Clear();
        MessagePlaceHolder.Controls.Clear();
        ShutterPlaceHolder.Controls.Clear();
        DimmerPlaceHolder.Controls.Clear();
        AlarmPlaceHolder.Controls.Clear();
        PowerPlaceHolder.Controls.Clear();
        DirectionPlaceHolder.Controls.Clear();
        DevicePlaceHolder.Controls.Clear();
    }
    /// <summary>
    /// Builds one icon button as a new Panel, which renders as a div, so each call returns a
    /// distinct control and the same name can appear in several sections. Trace for "sun": CssClass
    /// becomes "tmi-" + "sun" + " col-1 mb-2 bootstrapBtn text-center font-25" = "tmi-sun col-1
    /// mb-2 bootstrapBtn text-center font-25". No ID is set, so the class is what tells the buttons
    /// apart on the client. The name is not checked, and because class is whitespace-separated, a
    /// name such as "lock 1" would yield two classes, "tmi-lock" and "1".
    /// </summary>
    private static Panel AddBtn(string icon)
    {
        Panel pB = new Panel {CssClass = PreFix + icon + Classes};
        // Written into the rendered tag as a raw attribute, so it runs only in the browser. A
        // Panel has no server-side click event, and picking an icon causes no postback.
        pB.Attributes["onclick"] = Onclick;
        // Every panel gets the identical inline style string, so editing Style changes all 378
        // buttons at once.
        pB.Attributes["style"] = Style;
        return pB;
    }
    /// <summary>
    /// Adds 60 panels to the general section. They render in the order listed. Several names here
    /// are also listed in other sections, for example "globe", "calendar" and "house". Each call
    /// builds its own panel, so a shared icon shows up once in every section that lists it.
    /// </summary>
    private void LoadGeneralIcons()
    {
        GeneralIconPlaceHolder.Controls.Add(AddBtn("altavio-logo"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("endless"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("diamond"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("trophy"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("house"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("house1"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("heart"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("heartbeat"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("settings"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("question"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("cancel"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("ok"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("plus"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("cello"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("bike"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("car"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("csv"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("globe"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("location"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("location2"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("foursquare"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("gear1"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("gear2"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("mug"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("razorblade"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("sign-here"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("valve"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("user"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("threedots"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("pen"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("trash"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("zoom"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("pin"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("microphone2"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("microphone-singer"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("edit"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("settings"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("calendar"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("cooking-pan"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("display-landscape"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("display-portrait"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("clock"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("iphone"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("screen"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("screen-lock"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("book"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("www"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("wine-glass"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("refresh"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("color-picker"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("wallet"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("chain"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("paperclip"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("door-open"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("door-closed"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("window-open"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("window-open2"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("window-closed"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("gas"));
        GeneralIconPlaceHolder.Controls.Add(AddBtn("center-signal"));
    }
    /// <summary>
    /// Adds 30 panels to the weather section. Besides weather glyphs, the list includes "gear1",
    /// "gear2" and "center-signal", the same names used in the general section. Each one becomes a
    /// separate panel here, independent of its general-section counterpart.
    /// </summary>
    private void LoadMeteoIcons()
    {
        MeteoPlaceHolder.Controls.Add(AddBtn("sun"));
        MeteoPlaceHolder.Controls.Add(AddBtn("sunrise"));
        MeteoPlaceHolder.Controls.Add(AddBtn("sunset"));
        MeteoPlaceHolder.Controls.Add(AddBtn("cloud-sun"));
        MeteoPlaceHolder.Controls.Add(AddBtn("cloud-rain"));
        MeteoPlaceHolder.Controls.Add(AddBtn("snow-1"));
        MeteoPlaceHolder.Controls.Add(AddBtn("water"));
        MeteoPlaceHolder.Controls.Add(AddBtn("flash"));
        MeteoPlaceHolder.Controls.Add(AddBtn("snow"));
        MeteoPlaceHolder.Controls.Add(AddBtn("moon"));
        MeteoPlaceHolder.Controls.Add(AddBtn("leaf"));
        MeteoPlaceHolder.Controls.Add(AddBtn("flower"));
        MeteoPlaceHolder.Controls.Add(AddBtn("globe"));
        MeteoPlaceHolder.Controls.Add(AddBtn("star"));
        MeteoPlaceHolder.Controls.Add(AddBtn("gear1"));
        MeteoPlaceHolder.Controls.Add(AddBtn("gear2"));
        MeteoPlaceHolder.Controls.Add(AddBtn("off-minimal"));
        MeteoPlaceHolder.Controls.Add(AddBtn("cool"));
        MeteoPlaceHolder.Controls.Add(AddBtn("hot"));
        MeteoPlaceHolder.Controls.Add(AddBtn("cooling"));
        MeteoPlaceHolder.Controls.Add(AddBtn("heating"));
        MeteoPlaceHolder.Controls.Add(AddBtn("flag"));
        MeteoPlaceHolder.Controls.Add(AddBtn("windbag"));
        MeteoPlaceHolder.Controls.Add(AddBtn("chart"));
        MeteoPlaceHolder.Controls.Add(AddBtn("chart-1"));
        MeteoPlaceHolder.Controls.Add(AddBtn("chart-limit"));
        MeteoPlaceHolder.Controls.Add(AddBtn("measurements"));
        MeteoPlaceHolder.Controls.Add(AddBtn("adjustement"));
        MeteoPlaceHolder.Controls.Add(AddBtn("presets"));
        MeteoPlaceHolder.Controls.Add(AddBtn("center-signal"));
    }
    /// <summary>
    /// Adds 48 panels to the scene section. "battery" is also listed in the power and device
    /// sections. "scene-short" and "scene-long" also appear in the media section, where
    /// "scene-medium" sits between them; here the two are adjacent.
    /// </summary>
    private void LoadSceneIcons()
    {
        ScenePlaceHolder.Controls.Add(AddBtn("calendar"));
        ScenePlaceHolder.Controls.Add(AddBtn("battery"));
        ScenePlaceHolder.Controls.Add(AddBtn("heart"));
        ScenePlaceHolder.Controls.Add(AddBtn("globe"));
        ScenePlaceHolder.Controls.Add(AddBtn("house-out"));
        ScenePlaceHolder.Controls.Add(AddBtn("house-in"));
        ScenePlaceHolder.Controls.Add(AddBtn("lock-closed"));
        ScenePlaceHolder.Controls.Add(AddBtn("lock-open"));
        ScenePlaceHolder.Controls.Add(AddBtn("magazine"));
        ScenePlaceHolder.Controls.Add(AddBtn("off-minimal"));
        ScenePlaceHolder.Controls.Add(AddBtn("music-mute"));
        ScenePlaceHolder.Controls.Add(AddBtn("music"));
        ScenePlaceHolder.Controls.Add(AddBtn("mug"));
        ScenePlaceHolder.Controls.Add(AddBtn("coffee"));
        ScenePlaceHolder.Controls.Add(AddBtn("movie"));
        ScenePlaceHolder.Controls.Add(AddBtn("play"));
        ScenePlaceHolder.Controls.Add(AddBtn("shopping-bag"));
        ScenePlaceHolder.Controls.Add(AddBtn("suitcase"));
        ScenePlaceHolder.Controls.Add(AddBtn("suitcase-plus"));
        ScenePlaceHolder.Controls.Add(AddBtn("alarm-clock"));
        ScenePlaceHolder.Controls.Add(AddBtn("tv"));
        ScenePlaceHolder.Controls.Add(AddBtn("phone"));
        ScenePlaceHolder.Controls.Add(AddBtn("house"));
        ScenePlaceHolder.Controls.Add(AddBtn("house1"));
        ScenePlaceHolder.Controls.Add(AddBtn("bed"));
        ScenePlaceHolder.Controls.Add(AddBtn("adjustement"));
        ScenePlaceHolder.Controls.Add(AddBtn("komfort"));
        ScenePlaceHolder.Controls.Add(AddBtn("komfortplus"));
        ScenePlaceHolder.Controls.Add(AddBtn("record-on"));
        ScenePlaceHolder.Controls.Add(AddBtn("record-off"));
        ScenePlaceHolder.Controls.Add(AddBtn("scene-short"));
        ScenePlaceHolder.Controls.Add(AddBtn("scene-long"));
        ScenePlaceHolder.Controls.Add(AddBtn("radio"));
        ScenePlaceHolder.Controls.Add(AddBtn("washing-machine"));
        ScenePlaceHolder.Controls.Add(AddBtn("whiteware-dish-washer"));
        ScenePlaceHolder.Controls.Add(AddBtn("whiteware-oven"));
        ScenePlaceHolder.Controls.Add(AddBtn("whiteware-steamer"));
        ScenePlaceHolder.Controls.Add(AddBtn("whiteware-washing-machine"));
        ScenePlaceHolder.Controls.Add(AddBtn("flag"));
        ScenePlaceHolder.Controls.Add(AddBtn("windbag"));
        ScenePlaceHolder.Controls.Add(AddBtn("cooking-pan"));
        ScenePlaceHolder.Controls.Add(AddBtn("wine-glass"));
        ScenePlaceHolder.Controls.Add(AddBtn("jukebox"));
        ScenePlaceHolder.Controls.Add(AddBtn("clock"));
        ScenePlaceHolder.Controls.Add(AddBtn("clock-no"));
        ScenePlaceHolder.Controls.Add(AddBtn("book"));
        ScenePlaceHolder.Controls.Add(AddBtn("paperclip"));
        ScenePlaceHolder.Controls.Add(AddBtn("audio-functions"));
    }
    /// <summary>
    /// Adds 58 panels to the media section. The chevron, double-chevron and filled-triangle names
    /// are also listed in the direction section, but in a different order. Each section renders in
    /// its own call order, so the same glyphs appear in different sequences in the two sections.
    /// </summary>
    private void LoadMediaIcons()
    {
        MediaPlaceHolder.Controls.Add(AddBtn("camera-video"));
        MediaPlaceHolder.Controls.Add(AddBtn("camera-angle"));
        MediaPlaceHolder.Controls.Add(AddBtn("camera-photo"));
        MediaPlaceHolder.Controls.Add(AddBtn("image"));
        MediaPlaceHolder.Controls.Add(AddBtn("images"));
        MediaPlaceHolder.Controls.Add(AddBtn("music-mute"));
        MediaPlaceHolder.Controls.Add(AddBtn("music"));
        MediaPlaceHolder.Controls.Add(AddBtn("movie"));
        MediaPlaceHolder.Controls.Add(AddBtn("movie-strip"));
        MediaPlaceHolder.Controls.Add(AddBtn("remote"));
        MediaPlaceHolder.Controls.Add(AddBtn("sound-off"));
        MediaPlaceHolder.Controls.Add(AddBtn("sound-mute"));
        MediaPlaceHolder.Controls.Add(AddBtn("sound"));
        MediaPlaceHolder.Controls.Add(AddBtn("equalizer"));
        MediaPlaceHolder.Controls.Add(AddBtn("settings-parameter"));
        MediaPlaceHolder.Controls.Add(AddBtn("audio-functions"));
        MediaPlaceHolder.Controls.Add(AddBtn("play"));
        MediaPlaceHolder.Controls.Add(AddBtn("pause"));
        MediaPlaceHolder.Controls.Add(AddBtn("stop"));
        MediaPlaceHolder.Controls.Add(AddBtn("triangle-up"));
        MediaPlaceHolder.Controls.Add(AddBtn("triangle-down"));
        MediaPlaceHolder.Controls.Add(AddBtn("triangle-filled-up"));
        MediaPlaceHolder.Controls.Add(AddBtn("triangle-filled-down"));
        MediaPlaceHolder.Controls.Add(AddBtn("triangle-filled-left"));
        MediaPlaceHolder.Controls.Add(AddBtn("triangle-filled-right"));
        MediaPlaceHolder.Controls.Add(AddBtn("chevron-left"));
        MediaPlaceHolder.Controls.Add(AddBtn("chevron-right"));
        MediaPlaceHolder.Controls.Add(AddBtn("chevron-up"));
        MediaPlaceHolder.Controls.Add(AddBtn("chevron-down"));
        MediaPlaceHolder.Controls.Add(AddBtn("double-chevron-left"));
        MediaPlaceHolder.Controls.Add(AddBtn("double-chevron-right"));
        MediaPlaceHolder.Controls.Add(AddBtn("double-chevron-up"));
        MediaPlaceHolder.Controls.Add(AddBtn("double-chevron-down"));
        MediaPlaceHolder.Controls.Add(AddBtn("volume-minus"));
        MediaPlaceHolder.Controls.Add(AddBtn("volume-plus"));
        MediaPlaceHolder.Controls.Add(AddBtn("shuffle-1"));
        MediaPlaceHolder.Controls.Add(AddBtn("back"));
        MediaPlaceHolder.Controls.Add(AddBtn("playplus"));
        MediaPlaceHolder.Controls.Add(AddBtn("playplus-full"));
        MediaPlaceHolder.Controls.Add(AddBtn("mediadist-default-full"));
        MediaPlaceHolder.Controls.Add(AddBtn("mediadist-default"));
        MediaPlaceHolder.Controls.Add(AddBtn("motion-pic"));
        MediaPlaceHolder.Controls.Add(AddBtn("disc"));
        MediaPlaceHolder.Controls.Add(AddBtn("jukebox"));
        MediaPlaceHolder.Controls.Add(AddBtn("matrix"));
        MediaPlaceHolder.Controls.Add(AddBtn("record-on"));
        MediaPlaceHolder.Controls.Add(AddBtn("record-off"));
        MediaPlaceHolder.Controls.Add(AddBtn("record-movie"));
        MediaPlaceHolder.Controls.Add(AddBtn("record-image"));
        MediaPlaceHolder.Controls.Add(AddBtn("radio-favourites"));
        MediaPlaceHolder.Controls.Add(AddBtn("playlist"));
        MediaPlaceHolder.Controls.Add(AddBtn("scene-short"));
        MediaPlaceHolder.Controls.Add(AddBtn("scene-medium"));
        MediaPlaceHolder.Controls.Add(AddBtn("scene-long"));
        MediaPlaceHolder.Controls.Add(AddBtn("eject"));
        MediaPlaceHolder.Controls.Add(AddBtn("microphone2"));
        MediaPlaceHolder.Controls.Add(AddBtn("microphone-singer"));
        MediaPlaceHolder.Controls.Add(AddBtn("clock"));
    }
    /// <summary>
    /// Adds 36 panels to the message section. "alert", "alarm-clock", "alert-round" and "info"
    /// recur in the alarm section, where they come first in a different order: alert, alert-round,
    /// info, alarm-clock.
    /// </summary>
    private void LoadMessageIcons()
    {
        MessagePlaceHolder.Controls.Add(AddBtn("alert"));
        MessagePlaceHolder.Controls.Add(AddBtn("alarm-clock"));
        MessagePlaceHolder.Controls.Add(AddBtn("alert-round"));
        MessagePlaceHolder.Controls.Add(AddBtn("info"));
        MessagePlaceHolder.Controls.Add(AddBtn("align-justify"));
        MessagePlaceHolder.Controls.Add(AddBtn("align-left"));
        MessagePlaceHolder.Controls.Add(AddBtn("list"));
        MessagePlaceHolder.Controls.Add(AddBtn("linewatch"));
        MessagePlaceHolder.Controls.Add(AddBtn("playlist"));
        MessagePlaceHolder.Controls.Add(AddBtn("calendar"));
        MessagePlaceHolder.Controls.Add(AddBtn("bluetooth"));
        MessagePlaceHolder.Controls.Add(AddBtn("wifi"));
        MessagePlaceHolder.Controls.Add(AddBtn("signal"));
        MessagePlaceHolder.Controls.Add(AddBtn("phone"));
        MessagePlaceHolder.Controls.Add(AddBtn("chat"));
        MessagePlaceHolder.Controls.Add(AddBtn("chat-writing"));
        MessagePlaceHolder.Controls.Add(AddBtn("threedots"));
        MessagePlaceHolder.Controls.Add(AddBtn("skype"));
        MessagePlaceHolder.Controls.Add(AddBtn("facebook"));
        MessagePlaceHolder.Controls.Add(AddBtn("envelope-open"));
        MessagePlaceHolder.Controls.Add(AddBtn("envelope-closed"));
        MessagePlaceHolder.Controls.Add(AddBtn("document"));
        MessagePlaceHolder.Controls.Add(AddBtn("inbox"));
        MessagePlaceHolder.Controls.Add(AddBtn("folder"));
        MessagePlaceHolder.Controls.Add(AddBtn("folder-open"));
        MessagePlaceHolder.Controls.Add(AddBtn("globe"));
        MessagePlaceHolder.Controls.Add(AddBtn("magazine"));
        MessagePlaceHolder.Controls.Add(AddBtn("print"));
        MessagePlaceHolder.Controls.Add(AddBtn("suitcase"));
        MessagePlaceHolder.Controls.Add(AddBtn("suitcase-plus"));
        MessagePlaceHolder.Controls.Add(AddBtn("user"));
        MessagePlaceHolder.Controls.Add(AddBtn("pen"));
        MessagePlaceHolder.Controls.Add(AddBtn("edit"));
        MessagePlaceHolder.Controls.Add(AddBtn("eye"));
        MessagePlaceHolder.Controls.Add(AddBtn("rename"));
        MessagePlaceHolder.Controls.Add(AddBtn("paperclip"));
    }
    /// <summary>
    /// Adds 24 panels to the shutter section. The numbered names shutter-0 to shutter-5 are listed
    /// in ascending order, so they render as one run. "window-open" and "window-closed" are also
    /// listed in the general and alarm sections.
    /// </summary>
    private void LoadShutterIcons()
    {
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-0"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-1"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-2"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-3"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-4"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-5"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-down10"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-middle10"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-up10"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-45deg"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-minus45deg"));
        ShutterPlaceHolder.Controls.Add(AddBtn("window-open"));
        ShutterPlaceHolder.Controls.Add(AddBtn("window-closed"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-dormer"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-up"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-updown"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-down"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-screen"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-marquee-vertical"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-marquee"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-scene"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-angle-down"));
        ShutterPlaceHolder.Controls.Add(AddBtn("shutter-angle-up"));
        ShutterPlaceHolder.Controls.Add(AddBtn("lift"));
    }
    /// <summary>
    /// Adds 14 panels to the dimmer section. Names go into the class verbatim, so "lightblup"
    /// yields "tmi-lightblup" and "lightbulp-half" yields "tmi-lightbulp-half". Changing a spelling
    /// here changes the class the panel carries.
    /// </summary>
    private void LoadDimmerIcons()
    {
        DimmerPlaceHolder.Controls.Add(AddBtn("lightblup"));
        DimmerPlaceHolder.Controls.Add(AddBtn("lightbulp-half"));
        DimmerPlaceHolder.Controls.Add(AddBtn("lightbulp-full"));
        DimmerPlaceHolder.Controls.Add(AddBtn("light-on"));
        DimmerPlaceHolder.Controls.Add(AddBtn("light-off"));
        DimmerPlaceHolder.Controls.Add(AddBtn("spot-down"));
        DimmerPlaceHolder.Controls.Add(AddBtn("spot-up"));
        DimmerPlaceHolder.Controls.Add(AddBtn("desk-lamp"));
        DimmerPlaceHolder.Controls.Add(AddBtn("lightbulp-outside"));
        DimmerPlaceHolder.Controls.Add(AddBtn("lightbulp-scene"));
        DimmerPlaceHolder.Controls.Add(AddBtn("pir"));
        DimmerPlaceHolder.Controls.Add(AddBtn("spot-mirror"));
        DimmerPlaceHolder.Controls.Add(AddBtn("star-1"));
        DimmerPlaceHolder.Controls.Add(AddBtn("switchlight-spotdown"));
    }
    /// <summary>
    /// Adds 30 panels to the alarm section. lock-1 through lock-9 are listed in ascending order
    /// right after lock-closed and lock-open, so the nine numbered locks render as one unbroken
    /// run.
    /// </summary>
    private void LoadAlarmIcons()
    {
        AlarmPlaceHolder.Controls.Add(AddBtn("alert"));
        AlarmPlaceHolder.Controls.Add(AddBtn("alert-round"));
        AlarmPlaceHolder.Controls.Add(AddBtn("info"));
        AlarmPlaceHolder.Controls.Add(AddBtn("alarm-clock"));
        AlarmPlaceHolder.Controls.Add(AddBtn("clock"));
        AlarmPlaceHolder.Controls.Add(AddBtn("heartbeat"));
        AlarmPlaceHolder.Controls.Add(AddBtn("fingerprint"));
        AlarmPlaceHolder.Controls.Add(AddBtn("eye"));
        AlarmPlaceHolder.Controls.Add(AddBtn("bell"));
        AlarmPlaceHolder.Controls.Add(AddBtn("bell-off"));
        AlarmPlaceHolder.Controls.Add(AddBtn("bell-sleep"));
        AlarmPlaceHolder.Controls.Add(AddBtn("lock-closed"));
        AlarmPlaceHolder.Controls.Add(AddBtn("lock-open"));
        AlarmPlaceHolder.Controls.Add(AddBtn("lock-1"));
        AlarmPlaceHolder.Controls.Add(AddBtn("lock-2"));
        AlarmPlaceHolder.Controls.Add(AddBtn("lock-3"));
        AlarmPlaceHolder.Controls.Add(AddBtn("lock-4"));
        AlarmPlaceHolder.Controls.Add(AddBtn("lock-5"));
        AlarmPlaceHolder.Controls.Add(AddBtn("lock-6"));
        AlarmPlaceHolder.Controls.Add(AddBtn("lock-7"));
        AlarmPlaceHolder.Controls.Add(AddBtn("lock-8"));
        AlarmPlaceHolder.Controls.Add(AddBtn("lock-9"));
        AlarmPlaceHolder.Controls.Add(AddBtn("door-open"));
        AlarmPlaceHolder.Controls.Add(AddBtn("door-closed"));
        AlarmPlaceHolder.Controls.Add(AddBtn("window-open"));
        AlarmPlaceHolder.Controls.Add(AddBtn("window-closed"));
        AlarmPlaceHolder.Controls.Add(AddBtn("detector"));
        AlarmPlaceHolder.Controls.Add(AddBtn("screen"));
        AlarmPlaceHolder.Controls.Add(AddBtn("screen-lock"));
        AlarmPlaceHolder.Controls.Add(AddBtn("floormap"));
    }
    /// <summary>
    /// Adds 12 panels, the smallest section. "lightblup" and "lightbulp-full" repeat names from the
    /// dimmer section, and "flash" repeats one from the weather section. Each still becomes a
    /// separate panel.
    /// </summary>
    private void LoadPowerIcons()
    {
        PowerPlaceHolder.Controls.Add(AddBtn("flash"));
        PowerPlaceHolder.Controls.Add(AddBtn("power"));
        PowerPlaceHolder.Controls.Add(AddBtn("consumption"));
        PowerPlaceHolder.Controls.Add(AddBtn("production"));
        PowerPlaceHolder.Controls.Add(AddBtn("battery"));
        PowerPlaceHolder.Controls.Add(AddBtn("motor"));
        PowerPlaceHolder.Controls.Add(AddBtn("motor-right"));
        PowerPlaceHolder.Controls.Add(AddBtn("motor-left"));
        PowerPlaceHolder.Controls.Add(AddBtn("fan"));
        PowerPlaceHolder.Controls.Add(AddBtn("fan2"));
        PowerPlaceHolder.Controls.Add(AddBtn("lightblup"));
        PowerPlaceHolder.Controls.Add(AddBtn("lightbulp-full"));
    }
    /// <summary>
    /// Adds 42 panels to the direction section: plain arrows first, then chevrons, in/out arrows,
    /// bold and filled variants, and last a few names such as "flag", "pin" and "globe" that other
    /// sections list too.
    /// </summary>
    private void LoadDirectionIcons()
    {
        DirectionPlaceHolder.Controls.Add(AddBtn("arrow-up"));
        DirectionPlaceHolder.Controls.Add(AddBtn("arrow-down"));
        DirectionPlaceHolder.Controls.Add(AddBtn("arrow-left"));
        DirectionPlaceHolder.Controls.Add(AddBtn("arrow-right"));
        DirectionPlaceHolder.Controls.Add(AddBtn("chevron-right"));
        DirectionPlaceHolder.Controls.Add(AddBtn("chevron-up"));
        DirectionPlaceHolder.Controls.Add(AddBtn("chevron-down"));
        DirectionPlaceHolder.Controls.Add(AddBtn("chevron-left"));
        DirectionPlaceHolder.Controls.Add(AddBtn("double-chevron-down"));
        DirectionPlaceHolder.Controls.Add(AddBtn("double-chevron-left"));
        DirectionPlaceHolder.Controls.Add(AddBtn("double-chevron-right"));
        DirectionPlaceHolder.Controls.Add(AddBtn("double-chevron-up"));
        DirectionPlaceHolder.Controls.Add(AddBtn("arrow-out-bottom"));
        DirectionPlaceHolder.Controls.Add(AddBtn("arrow-outleft-bottom"));
        DirectionPlaceHolder.Controls.Add(AddBtn("arrow-outright-bottom"));
        DirectionPlaceHolder.Controls.Add(AddBtn("arrow-in"));
        DirectionPlaceHolder.Controls.Add(AddBtn("arrow-in-bottom"));
        DirectionPlaceHolder.Controls.Add(AddBtn("arrow-inleft-bottom"));
        DirectionPlaceHolder.Controls.Add(AddBtn("arrow-inright-bottom"));
        DirectionPlaceHolder.Controls.Add(AddBtn("boldarrow-down"));
        DirectionPlaceHolder.Controls.Add(AddBtn("boldarrow-up"));
        DirectionPlaceHolder.Controls.Add(AddBtn("boldarrow-left"));
        DirectionPlaceHolder.Controls.Add(AddBtn("boldarrow-right"));
        DirectionPlaceHolder.Controls.Add(AddBtn("boldarrow-full-down"));
        DirectionPlaceHolder.Controls.Add(AddBtn("boldarrow-full-up"));
        DirectionPlaceHolder.Controls.Add(AddBtn("boldarrow-full-left"));
        DirectionPlaceHolder.Controls.Add(AddBtn("boldarrow-full-right"));
        DirectionPlaceHolder.Controls.Add(AddBtn("triangle-filled-down"));
        DirectionPlaceHolder.Controls.Add(AddBtn("triangle-filled-up"));
        DirectionPlaceHolder.Controls.Add(AddBtn("triangle-filled-left"));
        DirectionPlaceHolder.Controls.Add(AddBtn("triangle-filled-right"));
        DirectionPlaceHolder.Controls.Add(AddBtn("chose-direction"));
        DirectionPlaceHolder.Controls.Add(AddBtn("flag"));
        DirectionPlaceHolder.Controls.Add(AddBtn("pin"));
        DirectionPlaceHolder.Controls.Add(AddBtn("flimap"));
        DirectionPlaceHolder.Controls.Add(AddBtn("magazine"));
        DirectionPlaceHolder.Controls.Add(AddBtn("globe"));
        DirectionPlaceHolder.Controls.Add(AddBtn("shuffle"));
        DirectionPlaceHolder.Controls.Add(AddBtn("on-minimal"));
        DirectionPlaceHolder.Controls.Add(AddBtn("resize"));
        DirectionPlaceHolder.Controls.Add(AddBtn("stairs-down"));
        DirectionPlaceHolder.Controls.Add(AddBtn("stairs-up"));
    }
    /// <summary>
    /// Adds 24 panels to the device section, the last one LoadIcons fills. Many names also appear
    /// elsewhere: the whiteware names are in the scene section, and "signal", "bluetooth" and
    /// "wifi" are in the message section. Each still becomes a new panel here.
    /// </summary>
    private void LoadDeviceIcons()
    {
        DevicePlaceHolder.Controls.Add(AddBtn("cello"));
        DevicePlaceHolder.Controls.Add(AddBtn("iphone"));
        DevicePlaceHolder.Controls.Add(AddBtn("phone"));
        DevicePlaceHolder.Controls.Add(AddBtn("screen"));
        DevicePlaceHolder.Controls.Add(AddBtn("tv"));
        DevicePlaceHolder.Controls.Add(AddBtn("radio"));
        DevicePlaceHolder.Controls.Add(AddBtn("remote"));
        DevicePlaceHolder.Controls.Add(AddBtn("washing-machine"));
        DevicePlaceHolder.Controls.Add(AddBtn("whiteware-dish-washer"));
        DevicePlaceHolder.Controls.Add(AddBtn("whiteware-oven"));
        DevicePlaceHolder.Controls.Add(AddBtn("whiteware-steamer"));
        DevicePlaceHolder.Controls.Add(AddBtn("whiteware-washing-machine"));
        DevicePlaceHolder.Controls.Add(AddBtn("display"));
        DevicePlaceHolder.Controls.Add(AddBtn("camera-video"));
        DevicePlaceHolder.Controls.Add(AddBtn("camera-photo"));
        DevicePlaceHolder.Controls.Add(AddBtn("ralneto"));
        DevicePlaceHolder.Controls.Add(AddBtn("rf-id"));
        DevicePlaceHolder.Controls.Add(AddBtn("jukebox"));  
        DevicePlaceHolder.Controls.Add(AddBtn("signal"));
        DevicePlaceHolder.Controls.Add(AddBtn("bluetooth"));
        DevicePlaceHolder.Controls.Add(AddBtn("wifi"));
        DevicePlaceHolder.Controls.Add(AddBtn("battery"));
        DevicePlaceHolder.Controls.Add(AddBtn("disk"));
        DevicePlaceHolder.Controls.Add(AddBtn("alarm-clock"));
    }
}
