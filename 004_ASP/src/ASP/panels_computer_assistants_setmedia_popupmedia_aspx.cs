/*
 * Builds the control tree and rendering for the PopUpMedia.aspx page on top of its code-behind
 * base class. The first instance constructed fills the shared static state: the page's string
 * resource and its wrapped list of sixteen file dependencies. FrameworkInitialize then points the
 * page at that resource, builds the tree and registers the dependencies. The tree sets the
 * PopUpMap2 master page and supplies two content templates. "head" writes stylesheet links at
 * render time, and "ContentPlaceHolder" holds the audio player, a hidden postback button and a
 * configuration panel whose click is forwarded to that button.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;

public class panels_computer_assistants_setmedia_popupmedia_aspx : global::Panels_Computer_Assistants_SetMedia_PopUpMedia, System.Web.IHttpHandler {
    
    /// <summary>
    /// Guards the one-time fill of the two static fields below and is set to true only after both
    /// have been assigned.
    /// </summary>
    private static bool @__initialized;
    
    /// <summary>
    /// Read once and shared by all instances; slices of it are addressed by offset and length in
    /// __RenderContent1 and __BuildControlContent.
    /// </summary>
    private static object @__stringResource;
    
    /// <summary>
    /// Added to every instance in FrameworkInitialize.
    /// </summary>
    private static object @__fileDependencies;
    
    [System.Diagnostics.DebuggerNonUserCode()]
    public panels_computer_assistants_setmedia_popupmedia_aspx() {
        this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetMedia/PopUpMedia.aspx";
        if ((global::ASP.panels_computer_assistants_setmedia_popupmedia_aspx.@__initialized == false)) {
            global::ASP.panels_computer_assistants_setmedia_popupmedia_aspx.@__stringResource = this.ReadStringResource();
            // Lists both the markup and the code-behind files of the page, its master page and
            // each user control it uses.
            string[] dependencies = new string[16];
            dependencies[0] = "~/UserControls/BootstrapButton.ascx";
            dependencies[1] = "~/UserControls/Button.ascx.cs";
            dependencies[2] = "~/Panels/Computer/Media/AudioEntries.ascx";
            dependencies[3] = "~/UserControls/Button.ascx";
            dependencies[4] = "~/MasterPages/PopUpMap2.master";
            dependencies[5] = "~/Panels/Computer/Media/AudioEntry.ascx.cs";
            dependencies[6] = "~/Panels/Computer/Media/AudioPlay.ascx";
            dependencies[7] = "~/Panels/Computer/Media/AudioEntry.ascx";
            dependencies[8] = "~/MasterPages/PopUpMap2.master.cs";
            dependencies[9] = "~/Panels/Computer/Media/AudioPlay.ascx.cs";
            dependencies[10] = "~/Panels/Computer/Assistants/SetMedia/PopUpMedia.aspx.cs";
            dependencies[11] = "~/Panels/Computer/Assistants/SetMedia/PopUpMedia.aspx";
            dependencies[12] = "~/UserControls/NewSlider.ascx.cs";
            dependencies[13] = "~/UserControls/NewSlider.ascx";
            dependencies[14] = "~/Panels/Computer/Media/AudioEntries.ascx.cs";
            dependencies[15] = "~/UserControls/BootstrapButton.ascx.cs";
            global::ASP.panels_computer_assistants_setmedia_popupmedia_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
            global::ASP.panels_computer_assistants_setmedia_popupmedia_aspx.@__initialized = true;
        }
    }
    
    [System.Diagnostics.DebuggerNonUserCode()]
    private void @__BuildControlContent1(global::System.Web.UI.Control @__ctrl) {
        // The "head" content gets no child controls; __RenderContent1 writes its markup directly
        // whenever the container renders.
        @__ctrl.SetRenderMethodDelegate(new global::System.Web.UI.RenderMethod(this.@__RenderContent1));
    }
    
    private void @__RenderContent1(global::System.Web.UI.HtmlTextWriter @__w, global::System.Web.UI.Control parameterContainer) {
        @__w.Write("\r\n\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
        // ResolveUrl turns the app-relative "~" path into a client URL; the query suffix is kept
        // as written.
        @__w.Write(this.Page.ResolveUrl("~/css/altavio-icons.css?rev16382"));
        @__w.Write("\" />\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
        @__w.Write(this.Page.ResolveUrl("~/css/altavio-media.css?rev16382"));
        // Ends the head markup with the first 390 bytes of the string resource, starting at offset
        // 0.
        this.WriteUTF8ResourceString(@__w, 0, 390, true);
    }
    
    [System.Diagnostics.DebuggerNonUserCode()]
    private global::ASP.panels_computer_media_audioplay_ascx @__BuildControlPlayArea() {
        global::ASP.panels_computer_media_audioplay_ascx @__ctrl;
        // If a WebObjectActivator is set, it supplies the instance; otherwise the control is
        // constructed directly. The same choice is made for the hidden button.
        if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
            @__ctrl = ((global::ASP.panels_computer_media_audioplay_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.panels_computer_media_audioplay_ascx))));
        }
        else {
            @__ctrl = new global::ASP.panels_computer_media_audioplay_ascx();
        }
        // Assigned to the field before initialisation so that Page_Load in the code-behind can set
        // PlayArea.Tube on this same instance.
        this.PlayArea = @__ctrl;
        @__ctrl.InitializeAsUserControl(this.Page);
        @__ctrl.ID = "PlayArea";
        @__ctrl.IsPopUp = true;
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCode()]
    private global::System.Web.UI.WebControls.Button @__BuildControlhiddenConfigButton() {
        global::System.Web.UI.WebControls.Button @__ctrl;
        if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
            @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
        }
        else {
            @__ctrl = new global::System.Web.UI.WebControls.Button();
        }
        this.hiddenConfigButton = @__ctrl;
        @__ctrl.TemplateControl = this;
        @__ctrl.ApplyStyleSheetSkin(this.Page);
        @__ctrl.ID = "hiddenConfigButton";
        // Static mode keeps the rendered id exactly "hiddenConfigButton", which the
        // "#hiddenConfigButton" selector in ButtonCfg's onclick relies on; a prefixed id would
        // make that click find nothing.
        @__ctrl.ClientIDMode = global::System.Web.UI.ClientIDMode.Static;
        // A click posts back and runs ButtonCfgClicked in the code-behind.
        @__ctrl.Click += new System.EventHandler(this.@ButtonCfgClicked);
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCode()]
    private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlButtonCfg() {
        // A plain div with no server events; its onclick triggers the hidden button, so the
        // postback goes through that button's Click handler.
        global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
        this.ButtonCfg = @__ctrl;
        @__ctrl.ID = "ButtonCfg";
        ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "tmi-settings font-18");
        ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "color:#41C9EA");
        ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onclick", "$(\'#hiddenConfigButton\').click();");
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCode()]
    private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlCfgPanel() {
        // A 50px square fixed to the bottom of its container; Page_Load hides it unless the user
        // has the MediaAudio_Edit right, and then ButtonCfg inside it is not rendered either.
        global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
        this.CfgPanel = @__ctrl;
        @__ctrl.TemplateControl = this;
        @__ctrl.ID = "CfgPanel";
        ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "text-center");
        ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "position: absolute; bottom: 0px; background-color: #4F5D65; height: 50px; width: 50px; line-height: 50px;cursor: pointer");
        global::System.Web.UI.IParserAccessor @__parser1 = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
        // Children are added in markup order: whitespace, the ButtonCfg icon, whitespace.
        @__parser1.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.@__BuildControlButtonCfg();
        @__parser1.AddParsedSubObject(@__ctrl1);
        @__parser1.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("title", System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIGURATION"), System.Globalization.CultureInfo.CurrentCulture));
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCode()]
    private void @__BuildControlContent(global::System.Web.UI.Control @__ctrl) {
        global::System.Web.UI.IParserAccessor @__parser1 = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
        // Children render in the order they are added here.
        @__parser1.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    \r\n    "));
        global::ASP.panels_computer_media_audioplay_ascx @__ctrl1 = this.@__BuildControlPlayArea();
        @__parser1.AddParsedSubObject(@__ctrl1);
        // The button sits in a display:none div rather than being made invisible, so it is still
        // in the page and the scripted click can reach it.
        @__parser1.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    <div style=\"display: none\">\r\n        "));
        global::System.Web.UI.WebControls.Button @__ctrl2 = this.@__BuildControlhiddenConfigButton();
        @__parser1.AddParsedSubObject(@__ctrl2);
        @__parser1.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    "));
        global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3 = this.@__BuildControlCfgPanel();
        @__parser1.AddParsedSubObject(@__ctrl3);
        // The trailing markup is the next 270 bytes of the string resource, starting at offset
        // 390, right after the slice used by the head content.
        @__parser1.AddParsedSubObject(this.CreateResourceBasedLiteralControl(390, 270, true));
    }
    
    [System.Diagnostics.DebuggerNonUserCode()]
    private void @__BuildControlTree(global::ASP.panels_computer_assistants_setmedia_popupmedia_aspx @__ctrl) {
        // Set before the content templates are added; the names "head" and "ContentPlaceHolder"
        // must match placeholder IDs in that master page.
        @__ctrl.MasterPageFile = "~/MasterPages/PopUpMap2.master";
        this.InitializeCulture();
        this.AddContentTemplate("head", new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent1)));
        this.AddContentTemplate("ContentPlaceHolder", new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControlContent)));
        global::System.Web.UI.IParserAccessor @__parser1 = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
        @__parser1.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
        @__parser1.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
    }
    
    [System.Diagnostics.DebuggerNonUserCode()]
    protected override void FrameworkInitialize() {
        base.FrameworkInitialize();
        // Must run before the tree is built, because the resource-based literal and the head
        // render read from this pointer.
        this.SetStringResourcePointer(global::ASP.panels_computer_assistants_setmedia_popupmedia_aspx.@__stringResource, 0);
        this.@__BuildControlTree(this);
        this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_setmedia_popupmedia_aspx.@__fileDependencies);
        // Turns on request validation, so unsafe-looking form, query string or cookie values throw
        // when they are later read.
        this.Request.ValidateInput();
    }
    
    [System.Diagnostics.DebuggerNonUserCode()]
    public override int GetTypeHashCode() {
        return -153754367;
    }
    
    [System.Diagnostics.DebuggerNonUserCode()]
    public override void ProcessRequest(System.Web.HttpContext context) {
        base.ProcessRequest(context);
    }
}
}
