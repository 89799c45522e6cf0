/*
 * During init, asks the script runner whether the assigned scene is active and, if so, colours its
 * button. It then tags the panel with widget type and scene name and queues a per-scene InitScene
 * client call.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Dashboard_WidgetScene : System.Web.UI.UserControl
{
    protected void Page_Init(object sender, EventArgs e)
    {
        bool Active = ScriptRunner.ScriptRunnerWrapper.EvalBool("IsSceneActive (\"" + Scene.EntryName + "\", 10, \"\")");
        // The button keeps its default colours when the scene is inactive.
        if (Active)
        {
            SceneButton.IconColor = "FFFFFF";
            SceneButton.Color = "54B17A";
        }
        ScenePanel.Attributes["type"] = HouseBaseData.Controls.HBDashboard.WidgetType.Scene.ToString("G");
        ScenePanel.Attributes["entryName"] = Scene.EntryName;
        ScriptManager.RegisterStartupScript(Page, this.GetType(), "initScene" + Scene.EntryName, "InitScene('" + ScenePanel.ClientID + "');", true);
    }

    public HouseBaseData.Controls.HBScene Scene { get; set; }
}
