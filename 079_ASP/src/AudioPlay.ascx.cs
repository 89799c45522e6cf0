/*---------------------------------------------------------------------------
 
        All HTML GUI elements to control the app are created & formated here
 
    ---------------------------------------------------------------------------*/

using System;
using System.Web;
using System.Web.Profile;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Net.NetworkInformation;
using System.Globalization;
using Resources;

public partial class Panels_Computer_Media_AudioPlay : System.Web.UI.UserControl
{
    protected Button GoToBtn;
    protected HiddenField HEntry;
    protected HiddenField HImageHash;
    protected Label title;
    protected Label subTitle;
    protected HtmlGenericControl muteControl;
    protected UserControls_NewSlider PlayVolumeSlider;
    protected Panel Settings;
    protected Panel Config;
    protected HtmlGenericControl shuffleControl;
    protected HtmlGenericControl backControl;
    protected HtmlGenericControl playControl;
    protected HtmlGenericControl nextControl;
    protected HtmlGenericControl repeastControl;

    /// <summary>
    /// Builds the whole control tree in code rather than from markup. Calling the base first keeps
    /// the framework's own setup ahead of these additions. Each control is configured before it is
    /// attached, and the later Controls.Add sequence, with literal HTML between the adds, fixes the
    /// order in which everything renders.
    /// </summary>
    protected override void FrameworkInitialize()
    {
        base.FrameworkInitialize();

        GoToBtn = new Button();
        GoToBtn.ApplyStyleSheetSkin(Page);
        GoToBtn.ID = "GoToBtn";
        // A static client ID makes the rendered id exactly "GoToBtn". The Config icon's onclick
        // finds the button by that id, so the two must stay in step.
        GoToBtn.ClientIDMode = System.Web.UI.ClientIDMode.Static;
        // A postback from this button, including one started by the script click on the Config
        // icon, runs ButtonGotoClicked on the server.
        GoToBtn.Click += new EventHandler(ButtonGotoClicked);

        HEntry = new HiddenField();
        HEntry.ID = "HEntry";
        HImageHash = new HiddenField();
        HImageHash.ID = "HImageHash";

        title = new Label();
        title.ApplyStyleSheetSkin(Page);
        title.ID = "title";        
        title.CssClass = "font-20 font-weight-bold mt-2";
        title.Attributes.Add("style", "position: relative");
        // The static ID lets client script address this label by the plain id "title", and the
        // same applies to subTitle below.
        title.ClientIDMode = System.Web.UI.ClientIDMode.Static;
        title.Text = "Titel";

        subTitle = new Label();
        subTitle.ApplyStyleSheetSkin(Page);
        subTitle.ID = "subTitle";        
        subTitle.CssClass = "font-16 mb-2";
        subTitle.Attributes.Add("style", "position: relative");
        subTitle.ClientIDMode = System.Web.UI.ClientIDMode.Static;
        subTitle.Text = "Interpret / Untertitel";

        muteControl = new HtmlGenericControl("div");
        muteControl.Attributes.Add("class", "tmi-sound-mute font-18 mr-3 playMute");
        muteControl.ID = "muteControl";
        // The mute, shuffle, repeat and play icons are plain divs with no server events. Each
        // click only calls a client-side function named in its onclick.
        muteControl.Attributes.Add("onclick", "toggleMute();");

        // LoadControl creates the slider from its .ascx file. The cast needs that file's class to
        // be UserControls_NewSlider, or it throws at initialisation.
        PlayVolumeSlider = (UserControls_NewSlider) LoadControl("~/UserControls/NewSlider.ascx");
        PlayVolumeSlider.ID = "PlayVolumeSlider";
        PlayVolumeSlider.Identifier = "playVolumeSlider";
        PlayVolumeSlider.Min = 0;
        // The volume range is 0 to 255, and the slider starts at 0 on every render until something
        // else sets Value.
        PlayVolumeSlider.Max = 255;
        PlayVolumeSlider.Type = "left";
        PlayVolumeSlider.Value = 0;
        PlayVolumeSlider.PostBackUrl = "/Visi2/Panels/Computer/Media/Audio.aspx/SetValue";

        Settings= new Panel();
        Settings.ApplyStyleSheetSkin(Page);
        Settings.ID = "Settings";
        // The Settings panel contains only literal markup: an equalizer icon whose click calls
        // showSettings() in the browser.
        Settings.Controls.Add(new LiteralControl("\r\n        <div class=\"tmi-equalizer font-18 ml-3\" style=\"cursor: pointer\" onclick=\"showSettings();\"></div>\r\n    "));

        Config = new Panel();
        Config.ApplyStyleSheetSkin(Page);
        Config.ID = "Config";
        Config.Controls.Add(new LiteralControl("\r\n        "));
        HtmlGenericControl showZoneControl = new HtmlGenericControl("div");
        showZoneControl.Attributes.Add("class", "tmi-screen-upright font-18 ml-3");
        showZoneControl.Attributes.Add("style", "cursor: pointer;color: #12cdff");
        // Clicking the zone icon triggers the hidden GoToBtn through jQuery, which turns a client
        // click into a server postback.
        showZoneControl.Attributes.Add("onclick", "$(\'#GoToBtn\').click();");
        // The tooltip is read from the global "Resource" file. If the key is missing,
        // Convert.ToString turns the null into an empty string, so the title attribute is empty
        // rather than causing an exception.
        showZoneControl.Attributes.Add("Title", Convert.ToString(GetGlobalResourceObject("Resource", "CONFIG_MEDIA_BUTTON_SHOW_AUDIO_ZONE_TOOLTIP"), System.Globalization.CultureInfo.CurrentCulture));
        Config.Controls.Add(showZoneControl);
        Config.Controls.Add(new LiteralControl("\r\n    "));

        shuffleControl = new HtmlGenericControl("div");
        shuffleControl.Attributes.Add("class", "tmi-shuffle font-18 mr-3 playShuffle");
        shuffleControl.ID = "shuffleControl";
        shuffleControl.Attributes.Add("onclick", "toggleShuffle();");

        backControl = new HtmlGenericControl("div");
        backControl.Attributes.Add("class", "tmi-trackback font-18 ml-3 mr-3 playBack");
        backControl.ID = "backControl";
        // Back and next send the commands 'prev' and 'next', each with a second argument of 0,
        // through the same client function.
        backControl.Attributes.Add("onclick", "ajaxSendCommand('prev',0);");
        
        playControl = new HtmlGenericControl("div");
        playControl.Attributes.Add("class", "tmi-triangle-filled-right font-25 ml-3 mr-3 btn-play playCircle");
        playControl.ID = "playControl";
        playControl.Attributes.Add("onclick", "playMusic();");

        nextControl = new HtmlGenericControl("div");
        nextControl.Attributes.Add("class", "tmi-trackforward font-18 ml-3 mr-3 playNext");
        nextControl.ID = "nextControl";
        nextControl.Attributes.Add("onclick", "ajaxSendCommand('next',0);");

        repeastControl = new HtmlGenericControl("div");
        repeastControl.Attributes.Add("class", "tmi-back font-18 ml-3 playRepeat");
        repeastControl.ID = "repeastControl";
        repeastControl.Attributes.Add("onclick", "toggleRepeat();");

        // GoToBtn is placed inside a div with display:none. It renders and can still be clicked
        // from script, but it is never visible.
        Controls.Add(new LiteralControl("\r\n\r\n<div style=\"display:none\">\r\n    "));
        Controls.Add(GoToBtn);
        Controls.Add(new LiteralControl("\r\n</div>\r\n\r\n <div class=\"hiddenFieldEntry\">\r\n        "));
        // Both hidden fields sit in the hiddenFieldEntry block. They carry values between browser
        // and server, and the user never sees them.
        Controls.Add(HEntry);
        Controls.Add(new LiteralControl("\r\n            <div class='col-12 inline-center '>\r\n            "));
        Controls.Add(HImageHash);
        // This literal closes the hidden-field block and opens the play bar, which holds the title
        // and subtitle separated by line breaks.
        Controls.Add(new LiteralControl("\r\n        </div>\r\n\r\n    </div>\r\n</div>\r\n\r\n<div class=\"col-12 pl-1 pr-1 inline-center playBar text-ellipsis backgroundColor-dark Transparent\">\r\n    "));
        Controls.Add(title);
        Controls.Add(new LiteralControl("\r\n    <br/>\r\n    "));
        Controls.Add(subTitle);
        // The controls container opens here. The mute icon, volume slider, Settings and Config
        // come first, then a spacer, then the five transport icons in left-to-right order.
        Controls.Add(new LiteralControl("\r\n    <br/>\r\n</div>\r\n\r\n<div class=\"col-12 p-0 inline-center playControlsContainer backgroundColor-dark Transparent\">\r\n    <div class=\"clearsmallSpace\"></div>\r\n    "));
        Controls.Add(muteControl);
        Controls.Add(new LiteralControl("\r\n    <div class=\"col-6 playVolumeConainer\" style=\"height: 8px\">\r\n        "));
        Controls.Add(PlayVolumeSlider);
        Controls.Add(new LiteralControl("\r\n    </div>\r\n\r\n\r\n    "));
        Controls.Add(Settings);
        Controls.Add(new LiteralControl("\r\n    "));
        Controls.Add(Config);
        Controls.Add(new LiteralControl("\r\n\r\n    <div class=\"clearMediumSpace\"></div>\r\n\r\n    "));
        Controls.Add(shuffleControl);
        Controls.Add(new LiteralControl("\r\n    "));
        Controls.Add(backControl);
        Controls.Add(new LiteralControl("\r\n    "));
        Controls.Add(playControl);
        Controls.Add(new LiteralControl("\r\n    "));
        Controls.Add(nextControl);
        Controls.Add(new LiteralControl("\r\n    "));
        Controls.Add(repeastControl);
        // The final literal closes the controls container opened earlier, so the HTML fragments
        // across these adds must stay balanced.
        Controls.Add(new LiteralControl("\r\n\r\n    <div class=\"clearsmallSpace\"></div>\r\n</div>"));
    }
}
