/*
 * Builds the scene list page after checking the Scene_Show right. Page_Init loads every scene and
 * sorts scenes with a room ahead of those with an exactly empty room, then by room and display
 * name. Each scene with a room goes into one panel per room, matched case-insensitively. Each
 * scene without one is added straight to the placeholder, after a single "no room assigned"
 * heading. Each scene is rendered by a SceneControl user control tied to MainUpdatePanel.
 * Page_Load can hide the title from a request parameter and refreshes the main panel on
 * asynchronous postbacks.
 */
using HouseBaseData.Controls;
using System;
using System.Web;
using System.Linq;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Web.UI;
using System.Collections.Generic;

public partial class Panels_Computer_Assistants_Scenes_Scenes : Visi2PageBase
{
    protected void Page_Init(object sender, EventArgs e)
    {
        SecurityHelper.CheckRight("Scene_Show", null);

        List<Panel> roomPanels = new List<Panel>();
        bool roomAppeared = false;
        bool noRoomAdded = false;
        new HBScene();

        // OrderBy on a bool puts false before true, so e.g. rooms "Kitchen", "Attic" and "" come
        // out as Attic, Kitchen, then the room-less scenes.
        foreach (HBScene scene in HBScene.FindAll().OrderBy(o => o.Room == "").ThenBy(o => o.Room).ThenBy(o => o.DisplayName))
        {
            // The four corner entries get a localized default description only when theirs is
            // exactly empty; a filled-in description is kept.
            if (scene.EntryName == "TopLeft" && scene.Description == string.Empty)
            {
                scene.Description = Resources.Resource.SCENES_TOPLEFT;
            }
            if (scene.EntryName == "TopRight" && scene.Description == string.Empty)
            {
                scene.Description = Resources.Resource.SCENES_TOPRIGHT;
            }
            if (scene.EntryName == "BottomLeft" && scene.Description == string.Empty)
            {
                scene.Description = Resources.Resource.SCENES_BOTTOMLEFT;
            }
            if (scene.EntryName == "BottomRight" && scene.Description == string.Empty)
            {
                scene.Description = Resources.Resource.SCENES_BOTTOMRIGHT;
            }

            string category = scene.Room;
            
            if (!string.IsNullOrWhiteSpace(category))
            {
                roomAppeared = true;
                // The room name is the panel's ID, so "Kitchen" and "kitchen" share the first
                // panel created, and its heading keeps the first spelling seen.
                if (roomPanels.Any(o => o.ID.Equals(category, StringComparison.CurrentCultureIgnoreCase)))
                {
                    //Panel found
                    Panel panelFound = roomPanels.First(o => o.ID.Equals(category, StringComparison.CurrentCultureIgnoreCase));
                    panelFound.Controls.Add(GenerateSceneControl(scene));
                }
                else
                {
                    Panel panel = new Panel();
                    panel.ID = category;
                    panel.CssClass = "w-100 textalign-center mt-3 mb-5";
                    // The room name is user data, so it is HTML-encoded before going into raw
                    // markup.
                    panel.Controls.Add(new LiteralControl("<span class='font-20'>" + HttpUtility.HtmlEncode(category) +"</span>"));
                    panel.Controls.Add(new LiteralControl("<div class='col-12 mt-2' style='background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 350, from(#777), to(transparent));height:2px'>"));
                    panel.Controls.Add(new LiteralControl("</div>"));
                    panel.Controls.Add(new LiteralControl("<div style='1px inset #666666;'></div>"));
                    panel.Controls.Add(new LiteralControl("<div class='clearmediumSpace'></div>"));
                    panel.Controls.Add(GenerateSceneControl(scene));
                    // The panel is placed in the page on creation; later scenes of the same room
                    // are appended to it through roomPanels.
                    ScenePlaceHolder.Controls.Add(panel);
                    roomPanels.Add(panel);
                }
            }
            else
            {
                // The heading appears only once, and only if a room panel came before it; if no
                // scene has a room, the scenes are listed without any heading.
                if (roomAppeared && !noRoomAdded)
                {
                    Panel panel = new Panel();
                    panel.ID = "withoutRooms";
                    panel.CssClass = "w-100 textalign-center mt-3 mb-5";
                    panel.Controls.Add(new LiteralControl("<span class='font-20'>" + Resources.Resource.CONFIG_ROOMS_NO_ROOM_ASSIGNED + "</span>"));
                    panel.Controls.Add(new LiteralControl("<div class='col-12 mt-2' style='background: -webkit-gradient(radial, 50% 50%, 0, 50% 50%, 350, from(#777), to(transparent));height:2px'>"));
                    panel.Controls.Add(new LiteralControl("</div>"));
                    panel.Controls.Add(new LiteralControl("<div style='1px inset #666666;'></div>"));
                    panel.Controls.Add(new LiteralControl("<div class='clearmediumSpace'></div>"));
                    ScenePlaceHolder.Controls.Add(panel);
                    noRoomAdded=true;
                }
                // Room-less scenes sit beside the heading panel, not inside it.
                ScenePlaceHolder.Controls.Add(GenerateSceneControl(scene));
            }
        }
        // Programming rights show the add-scene control; viewing alone hides it.
        SceneControlAdd.Visible = SecurityHelper.HasRight("Scene_Prg", null);
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        String paramShowTitle = Request.Params["ShowTitle"];
        bool showTitle;
        // Only "true" or "false", in any case, changes the title's visibility; anything else keeps
        // the markup default.
        if (!String.IsNullOrEmpty(paramShowTitle) && Boolean.TryParse(paramShowTitle, out showTitle))
        {
            DivShowTitle.Visible = showTitle;
        }

        // Mono writes a scene's update panel (the add button and its pop-up) into the main panel's output,
        // which an asynchronous postback sends only when the main panel is updated (its client id is not
        // static: Mono's client script finds a panel to refresh by the id its unique id gives).
        if (ScriptManager.GetCurrent(Page).IsInAsyncPostBack)
        {
            MainUpdatePanel.Update();
        }
    }

    private Panels_Computer_Assistants_Scenes_SceneControl GenerateSceneControl(HBScene scene)
    {
        // Built during Page_Init so the dynamic controls exist again on every postback before view
        // state and events are processed.
        Panels_Computer_Assistants_Scenes_SceneControl scenecontrol = (Panels_Computer_Assistants_Scenes_SceneControl)this.LoadControl("SceneControl.ascx");
        scenecontrol.Text = scene.DisplayName;
        scenecontrol.SceneElement = scene;
        // Gives the control the update panel to refresh after it changes.
        scenecontrol.ParentUpdatePanel = MainUpdatePanel;
        scenecontrol.Symbol = "";

        return scenecontrol;
    }
}
