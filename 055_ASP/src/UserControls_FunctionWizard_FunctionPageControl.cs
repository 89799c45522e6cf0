/*
 * Code-behind base class. LoadPage fills FrameLiteral with frame content for a named page. The
 * properties cast the request context's profile and application objects to their typed forms.
 */
using System.Web;
using System.Web.Caching;
using System.Web.Profile;
using System.Web.Security;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;


public class UserControls_FunctionWizard_FunctionPageControl : System.Web.UI.UserControl {
    
    protected System.Web.UI.WebControls.Literal FrameLiteral;
    
    protected DefaultProfile Profile {
        get {
            return ((DefaultProfile)(this.Context.Profile));
        }
    }
    
    protected ASP.global_asax ApplicationInstance {
        get {
            return ((ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }

    public void LoadPage(string pageName) {
        ScriptRunnerHelpPageHelper pageHelper = new ScriptRunnerHelpPageHelper(Server, Visi2Helper.HouseBasePath);
        // FrameLiteral is assigned only when the control tree is built. Call this after
        // FrameworkInitialize, and on every request.
        FrameLiteral.Text = pageHelper.GetFrameContent(pageName, true);
    }
}
