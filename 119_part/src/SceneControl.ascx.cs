/*
 * Renders one scene tile, either as an "add" tile that opens a popup for creating a scene or as a
 * tile bound to an existing scene. The host page must set the public properties before Page_Load,
 * because Page_Load reads them to configure the buttons and attach the click handler for the
 * chosen mode. Scene actions go through ScriptRunnerWrapper with the scene's EntryName quoted
 * inside the script text. The button's pressed state is re-read from the script engine on each
 * load, and after a run or deactivation a startup script posts back MainUpdatePanel.
 */
using System;
using System.Resources;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls;
using ScriptRunner;

public class Panels_Computer_Assistants_Scenes_SceneControl : UserControl
{
    #region Controls

    protected Label SceneTitle;
    protected HtmlGenericControl DivTitleContainer;
    protected ASP.usercontrols_button_ascx DeaktivateButton;
    protected Panel RightHandSide;
    protected ASP.usercontrols_button_ascx SceneButton;
    protected Panel SceneButtonDiv;
    protected ASP.usercontrols_button_ascx ConfigScene;
    protected Panel PanelConfig;
    protected Panels_Computer_Assistants_Scenes_PopUpNewScene NewScenePopUp;
    protected UpdatePanel SceneUpdatePanel;

    #endregion

    #region Non-Visual Controls

    protected ASP.global_asax ApplicationInstance
    {
        get { return (ASP.global_asax) Context.ApplicationInstance; }
    }

    protected System.Web.Profile.DefaultProfile Profile
    {
        get { return (System.Web.Profile.DefaultProfile) Context.Profile; }
    }

    #endregion

    #region Properties

    public string Text { get; set; }

    /// <summary>
    /// Required when IsAdd is false: Page_Load, the run, deactivate and config handlers all
    /// dereference it.
    /// </summary>
    public HBScene SceneElement { get; set; }

    public bool IsSceneActive { get; set; }

    public string Symbol { get; set; }

    public bool IsAdd { get; set; }

    public UpdatePanel ParentUpdatePanel { get; set; }

    #endregion

    protected void Page_Load(object sender, EventArgs e)
    {

        // Handlers are not kept between requests, so this subscription must happen on every load,
        // before the popup's postback events are raised.
        NewScenePopUp.EventSaveClicked += NewScenePopUpOnEventSaveClicked;

        // Set scene title
        SceneTitle.Text = Text;
        SceneTitle.ToolTip = Text;

        // Set scene button
        SceneButton.Pressed = IsSceneActive;
        if (!string.IsNullOrEmpty(Symbol))
        {
            SceneButton.Symbol = Symbol;
        }

        if (IsAdd)
        {
            RightHandSide.Visible = false;
            PanelConfig.Visible = false;
            DivTitleContainer.Visible = false;
            SceneButton.TextY = 90;
            SceneButton.Width = 140;
            // Set as one style key: the panel keeps its attributes across postbacks, and appending
            // the text again gives a style with the key twice, which Mono's parser refuses.
            SceneButtonDiv.Style["margin-left"] = "40px";
            SceneButton.Click += AddSceneButtonOnClick;
            SceneButton.Tooltip = Resources.Resource.CONFIG_SCENE_ADD;
        }
        else
        {
            // The live state comes from a script expression rather than from a stored flag. The
            // scene name is placed between double quotes inside the expression text.
            var pressed =
                ScriptRunnerWrapper.EvalBool(
                    GlobalParameters.HouseBaseRoot,
                    $"IsSceneActive (\"{SceneElement.EntryName}\", 10, \"\")");
            SceneButton.Pressed = pressed;
            // The symbol colour is white when the scene is pressed and the default green
            // otherwise. UpdateSymbolUrl must come after the colour is set so that the symbol
            // picks it up.
            SceneButton.SymbolColor = pressed ? "ffffff" : GlobalParameters.DefaultGreenColorAsHex;
            SceneButton.UpdateSymbolUrl();
            SceneButton.Click += SceneButtonOnClick;
        }
    }

    private void NewScenePopUpOnEventSaveClicked(object sender, EventArgs eventArgs)
    {
        // A blank or whitespace-only name creates nothing: the popup closes and an alert shows the
        // URL-encoded message instead.
        if (string.IsNullOrWhiteSpace(NewScenePopUp.TextBoxText))
        {
            NewScenePopUp.PopUpVisible = false;
            ScriptManager.RegisterStartupScript(
                Page, GetType(), "alert",
                $"altavioAlert('{Visi2Helper.UrlEncode(Resources.Resource.CONFIG_SCENE_MSG_ERR_PLEASE_INSERT_SCENE_NAME)}');",
                true);
            return;
        }

        var newScene = HBScene.CreateNewScene(NewScenePopUp.TextBoxText);

        // When a source scene is chosen, its directory is copied into the new scene's path, so the
        // new scene starts as a copy of it.
        if (!string.IsNullOrWhiteSpace(NewScenePopUp.SelectedDropDownScene))
        {
            IOAccess.DirectoryCopy(
                HBScene.FindByName(NewScenePopUp.SelectedDropDownScene).HouseBasePath,
                newScene.HouseBasePath);
        }

        // Every dimmer, relais and shutter whose PosRoom equals the selected room string is added
        // to the new scene. Devices in other rooms are skipped.
        if (!string.IsNullOrWhiteSpace(NewScenePopUp.SelectedDropDownRoom))
        {
            var selectedRoom = NewScenePopUp.SelectedDropDownRoom;
            newScene.Room = selectedRoom;

            var dimmers = HBDimmer.FindAll();
            foreach (var hbDimmer in dimmers)
            {
                if (hbDimmer.PosRoom.Equals(selectedRoom))
                {
                    newScene.AddDimmer(hbDimmer.EntryName);
                }
            }

            var relais = HBRelais.FindAll();
            foreach (var hbRelais in relais)
            {
                if (hbRelais.PosRoom.Equals(selectedRoom))
                {
                    newScene.AddRelaisScene(hbRelais.EntryName);
                }
            }

            var shutters = HBShutter.FindAll();
            foreach (var hbShutter in shutters)
            {
                if (hbShutter.PosRoom.Equals(selectedRoom))
                {
                    newScene.AddShutterScene(hbShutter.EntryName);
                }
            }
        }

        // The description is set to the same text as the name typed into the popup.
        newScene.Description = NewScenePopUp.TextBoxText;

        NewScenePopUp.PopUpVisible = false;
        // In add mode SceneButton.Pressed still holds IsSceneActive from Page_Load, so that value
        // becomes the isLive parameter.
        Response.Redirect(
            $"ConfigScene.aspx?Scene={Visi2Helper.UrlEncode(newScene.EntryName)}&isLive={SceneButton.Pressed}&BackAds=Scenes.aspx");
    }

    private void SceneButtonOnClick(object sender, EventArgs eventArgs)
    {
        ScriptRunnerWrapper.RunScript(
            SceneElement,
            null,
            $"RunScene \"{SceneElement.EntryName}\", 250");
        // Forces a postback of MainUpdatePanel so the tiles load again and show the pressed state
        // the script engine now reports.
        ScriptManager.RegisterStartupScript(Page, typeof (string), "manualPostBack",
            "__doPostBack('MainUpdatePanel', '');", true);
    }

    private void AddSceneButtonOnClick(object sender, EventArgs eventArgs)
    {
        NewScenePopUp.PopUpVisible = true;
    }

    protected void ConfigButton_OnClick(object sender, EventArgs e)
    {
        // A user without the "Scene_Prg" right gets an alert naming the right's full name and
        // security level, and no redirect happens.
        if (!SecurityHelper.HasRight("Scene_Prg"))
        {
            var missingRight = UserRight.Get("Scene_Prg");
            var scriptMessage =
                string.Format(Resources.Resource.MSG_ERROR_NOT_ENOUGH_RIGHTS, missingRight.GetFullName(),
                    missingRight.SecurityLevel);

            ScriptManager.RegisterStartupScript(Page, typeof (string), "RightAlert",
                "altavioAlert('" + Visi2Helper.UrlEncode(scriptMessage) + "');", true);
            return;
        }

        Response.Redirect(
            $"ConfigScene.aspx?Scene={Visi2Helper.UrlEncode(SceneElement.EntryName)}&isLive={SceneButton.Pressed}&BackAds=Scenes.aspx");
    }

    protected void DeaktivateSceneButton_OnClick(object sender, EventArgs e)
    {
        // Works like the run handler but passes the extra "=0" argument to RunSceneExt, then
        // triggers the same MainUpdatePanel postback.
        ScriptRunnerWrapper.RunScript(SceneElement,
            null,
            $"RunSceneExt \"{SceneElement.EntryName}\", 250, \"=0\"");
        ScriptManager.RegisterStartupScript(Page, typeof (string), "manualPostBack",
            "__doPostBack('MainUpdatePanel', '');", true);
    }
}
