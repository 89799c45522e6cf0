/*
 * Serves a page that delays each load by one second and adds a submit script so the browser sends
 * the form only once, while its click handlers call an empty method.
 */
using System.Web.UI;
using System.Web.UI.HtmlControls;

/// <summary>
/// Page that responds slowly and prevents the form from being submitted twice
/// </summary>
public class Panels_Computer_Main_Performance : Visi2PageBase
{
    protected HtmlForm form1;

    protected override void OnLoad(System.EventArgs e)
    {
        base.OnLoad(e);
        // The script marks the form on the first submit, so any later submit returns false and is
        // cancelled.
        Page.ClientScript.RegisterOnSubmitStatement(GetType(), "ServerForm", "if (this.submitted) return false; this.submitted = true; return true;");
    }

    protected void Page_Load(object sender, System.EventArgs e)
    {
        // Blocks the request thread for 1000 ms on every load.
        System.Threading.Thread.Sleep(1000);
    }

    protected void Page_Init(object sender, System.EventArgs e)
    {
    }

    private void UpdateButtons()
    {
    }

    protected void OnClick(object sender, ImageClickEventArgs e)
    {
        UpdateButtons();
    }

    protected void altaViobutton_OnClick(object sender, System.EventArgs e)
    {
        UpdateButtons();
    }

    protected void Button_OnClick(object sender, System.EventArgs e)
    {
        UpdateButtons();
    }
}
