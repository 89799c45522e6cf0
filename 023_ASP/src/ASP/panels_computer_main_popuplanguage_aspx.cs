/*
 * Builds the server control tree for a pop-up language page that renders inside the PopUp master
 * page, filling its "table" placeholder with whitespace only and its "footer" placeholder with an
 * empty buttons div and a close button. The first constructed instance reads the string resource
 * and wraps the list of source files into shared statics, and later instances reuse them. On each
 * request, ProcessRequest runs the page lifecycle, which calls FrameworkInitialize; that sets the
 * master page and culture, registers both content templates and attaches the file dependencies
 * before request input validation is switched on.
 */
using System.Diagnostics;
using System.Drawing;
using log4net;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Web.Security;
using System.Data.OleDb;
using AjaxControlToolkit;
using iBoxDB.LocalServer;
using InterfacesAndClasses;

namespace ASP {
/// <summary>
/// Implementing IHttpHandler lets ASP.NET hand requests straight to this page through
/// ProcessRequest.
/// </summary>
public class panels_computer_main_popuplanguage_aspx : global::Panels_Computer_Main_PopUpLanguage, System.Web.IHttpHandler {
    
    /// <summary>
    /// Stays false until the first constructor call fills stringResource and
    /// wrappedFileDependencies, so that setup runs once per type rather than per request.
    /// </summary>
    static bool initialized;

    static object stringResource;

    static object wrappedFileDependencies;

    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public panels_computer_main_popuplanguage_aspx() {
        // Virtual path this page type answers for, set on every instance before the static setup.
        this.AppRelativeVirtualPath = "~/panels/panels_Computer_Main_PopUpLanguage.aspx";
        if ((initialized == false)) {
            stringResource = this.ReadStringResource();
            // Six source files; a change to any of them makes ASP.NET drop this page type and
            // rebuild it.
            string[] fileDependencies = new string[6];
            fileDependencies[0] = "/panels/Panels_Computer_Main_PopUpLanguage.aspx.cs";
            fileDependencies[1] = "/UserControls/Button.ascx.cs";
            fileDependencies[2] = "/UserControls/Button.ascx";
            fileDependencies[3] = "/Panels/Panels_Computer_Main_PopUpLanguage.aspx.designer.cs";
            fileDependencies[4] = "/Global_Resurces/Cultures.resx";
            fileDependencies[5] = "/Masters/PopUp.Master";
            wrappedFileDependencies = this.GetWrappedFileDependencies(fileDependencies);
            initialized = true;
        }
    }

    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void @__BuildControlContent1(System.Web.UI.Control @__ctrl) {
        System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
        // The "table" placeholder receives only this whitespace literal, so it holds no server
        // controls.
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
    }

    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivbuttons() {
        System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
        @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
        // Storing the div in the inherited field lets code-behind reach it, for example to add
        // buttons at run time, since the markup leaves it empty.
        this.divbuttons = @__ctrl;
        @__ctrl.TemplateControl = this;
        @__ctrl.ID = "divbuttons";
        ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "buttons_container");
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private usercontrols_button_ascx @__BuildControlButtonClose() {
        
        usercontrols_button_ascx __ctrl;
        __ctrl = new usercontrols_button_ascx();
        this.ButtonClose = __ctrl;
        // Binds the user control to the current page before its properties are set and before it
        // is added to the tree.
        __ctrl.InitializeAsUserControl(this.Page);
        __ctrl.ID = "ButtonClose";
        __ctrl.Color = "rgba(200,200,200,0.8)";
        __ctrl.Width = 25;
        __ctrl.Height = 25;
        __ctrl.Symbol = "✖";
        // The script hides the parent frame's divLanguage element, and the returned false stops
        // the click from posting back.
        __ctrl.OnClientClick = "parent.document.getElementById(\'divLanguage\').style.visibility=\'hidden\';return f" +
            "alse;";
        __ctrl.Tooltip = "Close dialog";
        // Closing the dialog must not trigger validation of any other controls on the page.
        __ctrl.CausesValidation = false;
        return __ctrl;
    }

    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivCancelButton() {
        System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
        @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
        @__ctrl.TemplateControl = this;
        ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "button_container");
        System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
        usercontrols_button_ascx @__ctrl1;
        // The close button is built fresh and nested between two whitespace literals inside this
        // unnamed wrapper div.
        @__ctrl1 = this.@__BuildControlButtonClose();
        @__parser.AddParsedSubObject(@__ctrl1);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        return @__ctrl;
    }

    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void @__BuildControl__control12(System.Web.UI.Control @__ctrl) {
        System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
        // Footer order is fixed: the buttons div renders first, then the div holding the close
        // button.
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            \r\n            "));
        global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
        @__ctrl1 = this.@__BuildControldivbuttons();
        @__parser.AddParsedSubObject(@__ctrl1);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
        @__ctrl2 = this.@__BuildControldivCancelButton();
        @__parser.AddParsedSubObject(@__ctrl2);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
    }

    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void @__BuildControl__control3(panels_computer_main_popuplanguage_aspx @__ctrl) {
        // The master page file must be assigned here during FrameworkInitialize, because it can no
        // longer change once the page's control tree is built.
        @__ctrl.MasterPageFile = "~/Masters/PopUp.Master";
        System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
        // Culture is applied before the content templates are registered, so that resources those
        // templates read later follow the chosen culture.
        this.InitializeCulture();
        // "table" and "footer" must match ContentPlaceHolder IDs in PopUp.Master for the content
        // to appear.
        this.AddContentTemplate("table", new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControlContent1));
        this.AddContentTemplate("footer", new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control12));
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n\r\n\r\n"));
    }

    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected override void FrameworkInitialize() {
        base.FrameworkInitialize();
        // Relies on the constructor having already loaded stringResource.
        this.SetStringResourcePointer(stringResource, 0);
        this.@__BuildControl__control3(this);
        this.AddWrappedFileDependencies(wrappedFileDependencies);
        // Enables ASP.NET request validation, so form, query string and cookie values are checked
        // as they are read.
        this.Request.ValidateInput();
    }

    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public override int GetTypeHashCode() {
        // Returns the same constant for every instance of this page type.
        return 1313928138;
    }

    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public override void ProcessRequest(System.Web.HttpContext context) {
        // Runs the standard page lifecycle, which is what calls FrameworkInitialize above.
        base.ProcessRequest(context);
    }
}
}
