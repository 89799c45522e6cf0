/*
 * Builds the camera picture user control: a picture inside a div, a footer holding a
 * partial-update panel of hidden fields and six image-source buttons, and a second panel holding a
 * ten-second timer. FrameworkInitialize calls __BuildControl__control1, which adds the three
 * top-level controls in a fixed order and installs __Render__control1 as the render method. That
 * renderer writes literal markup and client script between the children, picking them out by
 * position, so the order of additions and the indices used during rendering must stay in step. The
 * emitted script reads the hidden fields and the image by ClientID to swap the image source,
 * reload it repeatedly and recolour bar elements.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
using System.Web.UI.HtmlControls;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;


/// <summary>
/// Supplies the markup-side control tree for the UserControls_CameraPicture base class, whose
/// fields (CameraPicture, DivFps, the hidden fields and buttons) are filled in here, and whose
/// handlers (Fps1, Fps2, Fps5, the button OnClick methods, Timer_Tick) are wired to the buttons and
/// timer.
/// </summary>
public class usercontrols_camerapicture_ascx : UserControls_CameraPicture {
    
    /// <summary>
    /// Static, so it is shared by every instance; it flips to true on the first construction, and
    /// no other shown code reads it.
    /// </summary>
    private static bool @__initialized;
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    public usercontrols_camerapicture_ascx() {
        // Fixes the control's app-relative path on each instance, so relative references resolve
        // against the usercontrols folder whichever page hosts it.
        this.AppRelativeVirtualPath = "~/usercontrols/camerapicture.ascx";
        if ((@__initialized == false)) {
            @__initialized = true;
        }
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private System.Web.UI.HtmlControls.HtmlImage @__BuildControlCameraPicture() {
        System.Web.UI.HtmlControls.HtmlImage @__ctrl;
        @__ctrl = new System.Web.UI.HtmlControls.HtmlImage();
        // The field is assigned before any properties are set, so the base class and the render
        // method reach this very instance through CameraPicture.
        this.CameraPicture = @__ctrl;
        @__ctrl.ID = "CameraPicture";
        @__ctrl.Alt = "";
        // Empty Alt and Src leave the picture blank until script sets it; the onload attribute
        // calls CameraPicture_OnLoad, which is defined in the script block that __Render__control1
        // writes after the footer.
        @__ctrl.Src = "";
        ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onload", "CameraPicture_OnLoad();");
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivCameraPicture() {
        System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
        // Plain div around the picture; CameraPicture_OnLoad and the inline script reach it as the
        // picture's parentElement, not by its ID.
        @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
        this.DivCameraPicture = @__ctrl;
        @__ctrl.ID = "DivCameraPicture";
        System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
        // Literal whitespace is kept around the image so the rendered markup matches the layout
        // source; it has no effect on behaviour.
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        System.Web.UI.HtmlControls.HtmlImage @__ctrl1;
        @__ctrl1 = this.@__BuildControlCameraPicture();
        @__parser.AddParsedSubObject(@__ctrl1);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldRefreshSpeedInMs() {
        System.Web.UI.WebControls.HiddenField @__ctrl;
        @__ctrl = new System.Web.UI.WebControls.HiddenField();
        this.HiddenFieldRefreshSpeedInMs = @__ctrl;
        // Each control built inside the UpdatePanel template gets this control set as its
        // TemplateControl, since the template runs later and has no parent chain back to this
        // control at build time.
        @__ctrl.TemplateControl = ((System.Web.UI.TemplateControl)(this));
        // The script never relies on this ID alone; it always uses the ClientID, which carries the
        // naming-container prefixes.
        @__ctrl.ID = "HiddenFieldRefreshSpeedInMs";
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldSource() {
        System.Web.UI.WebControls.HiddenField @__ctrl;
        @__ctrl = new System.Web.UI.WebControls.HiddenField();
        this.HiddenFieldSource = @__ctrl;
        @__ctrl.TemplateControl = ((System.Web.UI.TemplateControl)(this));
        @__ctrl.ID = "HiddenFieldSource";
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldIsCamReady() {
        System.Web.UI.WebControls.HiddenField @__ctrl;
        @__ctrl = new System.Web.UI.WebControls.HiddenField();
        this.HiddenFieldIsCamReady = @__ctrl;
        @__ctrl.TemplateControl = ((System.Web.UI.TemplateControl)(this));
        @__ctrl.ID = "HiddenFieldIsCamReady";
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldPressedButton() {
        System.Web.UI.WebControls.HiddenField @__ctrl;
        @__ctrl = new System.Web.UI.WebControls.HiddenField();
        this.HiddenFieldPressedButton = @__ctrl;
        @__ctrl.TemplateControl = ((System.Web.UI.TemplateControl)(this));
        @__ctrl.ID = "HiddenFieldPressedButton";
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private usercontrols_button_ascx @__BuildControlButtonFps1() {
        usercontrols_button_ascx @__ctrl;
        @__ctrl = new usercontrols_button_ascx();
        this.ButtonFps1 = @__ctrl;
        // Called before any property is set, so the dynamically created button joins this page's
        // lifecycle and its own child controls exist before Type, Symbol and size are given.
        @__ctrl.InitializeAsUserControl(this.Page);
        // All six buttons share type "fps" and a 40x40 size and differ only in ID, Symbol, Tooltip
        // and Click handler.
        @__ctrl.Type = "fps";
        @__ctrl.ID = "ButtonFps1";
        @__ctrl.Width = 40;
        @__ctrl.Height = 40;
        @__ctrl.Symbol = "1";
        @__ctrl.Tooltip = "Bei Bedarf Bilder vom Video holen";
        // Click goes to the base-class Fps1 method; ButtonFps2 and ButtonFps5 follow the same
        // pattern with Fps2 and Fps5.
        @__ctrl.Click += new System.EventHandler(this.Fps1);
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private usercontrols_button_ascx @__BuildControlButtonFps2() {
        usercontrols_button_ascx @__ctrl;
        @__ctrl = new usercontrols_button_ascx();
        this.ButtonFps2 = @__ctrl;
        @__ctrl.InitializeAsUserControl(this.Page);
        @__ctrl.Type = "fps";
        @__ctrl.ID = "ButtonFps2";
        @__ctrl.Width = 40;
        @__ctrl.Height = 40;
        @__ctrl.Symbol = "2";
        @__ctrl.Tooltip = "Alle 5 Sekunden Bilder vom Video holen";
        @__ctrl.Click += new System.EventHandler(this.Fps2);
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private usercontrols_button_ascx @__BuildControlButtonFps5() {
        usercontrols_button_ascx @__ctrl;
        @__ctrl = new usercontrols_button_ascx();
        this.ButtonFps5 = @__ctrl;
        @__ctrl.InitializeAsUserControl(this.Page);
        @__ctrl.Type = "fps";
        @__ctrl.ID = "ButtonFps5";
        @__ctrl.Width = 40;
        @__ctrl.Height = 40;
        @__ctrl.Symbol = "5";
        @__ctrl.Tooltip = "So rasch wie möglich Bilder vom Video holen";
        @__ctrl.Click += new System.EventHandler(this.Fps5);
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private usercontrols_button_ascx @__BuildControlButtonMjpeg() {
        usercontrols_button_ascx @__ctrl;
        @__ctrl = new usercontrols_button_ascx();
        this.ButtonMjpeg = @__ctrl;
        @__ctrl.InitializeAsUserControl(this.Page);
        @__ctrl.Type = "fps";
        @__ctrl.ID = "ButtonMjpeg";
        @__ctrl.Width = 40;
        @__ctrl.Height = 40;
        @__ctrl.Symbol = "VIDEO";
        @__ctrl.Tooltip = "Muss selectiert werden, um das Video anzuzeigen";
        // The video button and the two after it (PIC, MOT) route to separate OnClick handlers
        // instead of the Fps methods.
        @__ctrl.Click += new System.EventHandler(this.ButtonMjpeg_OnClick);
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private usercontrols_button_ascx @__BuildControlButtonStandPic() {
        usercontrols_button_ascx @__ctrl;
        @__ctrl = new usercontrols_button_ascx();
        this.ButtonStandPic = @__ctrl;
        @__ctrl.InitializeAsUserControl(this.Page);
        @__ctrl.Type = "fps";
        @__ctrl.ID = "ButtonStandPic";
        @__ctrl.Width = 40;
        @__ctrl.Height = 40;
        @__ctrl.Symbol = "PIC";
        @__ctrl.Tooltip = "Serverseitig gespeichetes Bild anzeigen, wird durch Bewegungserkennung aktualisiert.";
        @__ctrl.Click += new System.EventHandler(this.ButtonStandPic_OnClick);
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private usercontrols_button_ascx @__BuildControlButtonMotionPic() {
        usercontrols_button_ascx @__ctrl;
        @__ctrl = new usercontrols_button_ascx();
        this.ButtonMotionPic = @__ctrl;
        @__ctrl.InitializeAsUserControl(this.Page);
        @__ctrl.Type = "fps";
        @__ctrl.ID = "ButtonMotionPic";
        @__ctrl.Width = 40;
        @__ctrl.Height = 40;
        @__ctrl.Symbol = "MOT";
        @__ctrl.Tooltip = "Mit der Bewegugnserkennung generiertes Bild anzeigen, wird bei Bewegung aktualisiert.";
        @__ctrl.Click += new System.EventHandler(this.ButtonMotionPic_OnClick);
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivFps() {
        System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
        @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
        this.DivFps = @__ctrl;
        @__ctrl.TemplateControl = ((System.Web.UI.TemplateControl)(this));
        // The fixed 490px width is only a starting value; the second script block resets it to the
        // picture width minus 10 pixels once the picture is known.
        @__ctrl.ID = "DivFps";
        ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "width: 490px; background-color: #304050; padding: 10px;");
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void __BuildControlTree(System.Web.UI.Control @__ctrl) {
        // Runs as the UpdatePanel's content template, so these children are created when the panel
        // instantiates its template, not when this control is constructed.
        System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        System.Web.UI.WebControls.HiddenField @__ctrl1;
        // The four hidden fields come first; the script reads RefreshSpeedInMs, Source and
        // IsCamReady by ClientID and writes Source through updateSourceField.
        @__ctrl1 = this.@__BuildControlHiddenFieldRefreshSpeedInMs();
        @__parser.AddParsedSubObject(@__ctrl1);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        System.Web.UI.WebControls.HiddenField @__ctrl2;
        @__ctrl2 = this.@__BuildControlHiddenFieldSource();
        @__parser.AddParsedSubObject(@__ctrl2);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        System.Web.UI.WebControls.HiddenField @__ctrl3;
        @__ctrl3 = this.@__BuildControlHiddenFieldIsCamReady();
        @__parser.AddParsedSubObject(@__ctrl3);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        System.Web.UI.WebControls.HiddenField @__ctrl4;
        @__ctrl4 = this.@__BuildControlHiddenFieldPressedButton();
        @__parser.AddParsedSubObject(@__ctrl4);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        usercontrols_button_ascx @__ctrl5;
        @__ctrl5 = this.@__BuildControlButtonFps1();
        @__parser.AddParsedSubObject(@__ctrl5);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        usercontrols_button_ascx @__ctrl6;
        @__ctrl6 = this.@__BuildControlButtonFps2();
        @__parser.AddParsedSubObject(@__ctrl6);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        usercontrols_button_ascx @__ctrl7;
        @__ctrl7 = this.@__BuildControlButtonFps5();
        @__parser.AddParsedSubObject(@__ctrl7);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        usercontrols_button_ascx @__ctrl8;
        @__ctrl8 = this.@__BuildControlButtonMjpeg();
        @__parser.AddParsedSubObject(@__ctrl8);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        usercontrols_button_ascx @__ctrl9;
        @__ctrl9 = this.@__BuildControlButtonStandPic();
        @__parser.AddParsedSubObject(@__ctrl9);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        usercontrols_button_ascx @__ctrl10;
        @__ctrl10 = this.@__BuildControlButtonMotionPic();
        @__parser.AddParsedSubObject(@__ctrl10);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl11;
        // DivFps is added empty; the client script looks for bar elements with IDs of the form
        // <picture ClientID>_Fps[n] and does nothing with any that are missing.
        @__ctrl11 = this.@__BuildControlDivFps();
        @__parser.AddParsedSubObject(@__ctrl11);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private System.Web.UI.UpdatePanel @__BuildControlUpdatePanel() {
        System.Web.UI.UpdatePanel @__ctrl;
        @__ctrl = new System.Web.UI.UpdatePanel();
        this.UpdatePanel = @__ctrl;
        // The template is passed as a delegate, so __BuildControlTree runs only when the panel
        // builds its content.
        @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControlTree);
        @__ctrl.ID = "UpdatePanel";
        // In Conditional mode this panel re-renders only when a postback from a child or an
        // explicit Update asks for it, not on every asynchronous postback on the page.
        @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivFooter() {
        System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
        @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
        this.DivFooter = @__ctrl;
        // The footer div carries the STDx_Footer class (set just below); CameraPicture_OnLoad sets
        // a width on the footer's offsetParent.
        @__ctrl.ID = "DivFooter";
        ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "STDx_Footer");
        System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
        System.Web.UI.UpdatePanel @__ctrl1;
        @__ctrl1 = this.@__BuildControlUpdatePanel();
        @__parser.AddParsedSubObject(@__ctrl1);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private System.Web.UI.Timer @__BuildControlTimerAutoPostBack() {
        System.Web.UI.Timer @__ctrl;
        @__ctrl = new System.Web.UI.Timer();
        this.TimerAutoPostBack = @__ctrl;
        @__ctrl.TemplateControl = ((System.Web.UI.TemplateControl)(this));
        @__ctrl.ID = "TimerAutoPostBack";
        // The interval is in milliseconds, so 10000 fires Timer_Tick roughly every ten seconds
        // while Enabled is true.
        @__ctrl.Interval = 10000;
        @__ctrl.Enabled = true;
        @__ctrl.Tick += new System.EventHandler<System.EventArgs>(this.Timer_Tick);
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void __BuildControl__control9(System.Web.UI.Control @__ctrl) {
        System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
        System.Web.UI.Timer @__ctrl1;
        @__ctrl1 = this.@__BuildControlTimerAutoPostBack();
        @__parser.AddParsedSubObject(@__ctrl1);
        @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private System.Web.UI.UpdatePanel @__BuildControlUpdatePanelAutoPostBack() {
        System.Web.UI.UpdatePanel @__ctrl;
        @__ctrl = new System.Web.UI.UpdatePanel();
        this.UpdatePanelAutoPostBack = @__ctrl;
        // The timer lives in its own Conditional panel, so each tick's partial postback need not
        // refresh the footer panel holding the buttons.
        @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(this.@__BuildControl__control9);
        @__ctrl.ID = "UpdatePanelAutoPostBack";
        @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
        return @__ctrl;
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void @__BuildControl__control1(usercontrols_camerapicture_ascx __ctrl) {
        // Build and add order fixes Controls[0] as the picture div, Controls[1] as the footer and
        // Controls[2] as the timer panel; __Render__control1 indexes them by those positions, so a
        // reorder here breaks rendering.
        System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
        @__ctrl1 = this.@__BuildControlDivCameraPicture();
        System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
        @__parser.AddParsedSubObject(@__ctrl1);
        System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
        @__ctrl2 = this.@__BuildControlDivFooter();
        @__parser.AddParsedSubObject(@__ctrl2);
        System.Web.UI.UpdatePanel @__ctrl3;
        @__ctrl3 = this.@__BuildControlUpdatePanelAutoPostBack();
        @__parser.AddParsedSubObject(@__ctrl3);
        // Replaces default child rendering with __Render__control1, so literal markup and scripts
        // are interleaved between the children.
        this.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Render__control1));
    }
    
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    private void @__Render__control1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
        // An HTML comment marks where this control's output starts in the page source.
        @__w.Write("<!-- CameraPicture.ascx -->\r\n\r\n");
        // Renders the picture div and then the footer; the script below follows them, so the
        // elements it looks up by ID already exist when the inline block runs.
        parameterContainer.Controls[0].RenderControl(@__w);
        @__w.Write("\r\n");
        parameterContainer.Controls[1].RenderControl(@__w);
        // SecondsForTimer is the threshold Timer_Tick compares bar values against.
        @__w.Write("\r\n\r\n<script type=\"text/javascript\">\r\n    var SecondsForTimer = 1;\r\n\r\n    function CameraPicture_OnLoad() {\r\n        var DivCameraPicture = document.getElementById(\"");
        @__w.Write(this.CameraPicture.ClientID);
        // The parent's height property gets the image height plus 5, e.g. 480 becomes 485; the
        // footer's offsetParent likewise gets the image width plus 5.
        @__w.Write("\").parentElement;\r\n        DivCameraPicture.height = document.getElementById(\"");
        @__w.Write(this.CameraPicture.ClientID);
        @__w.Write("\").height + 5;\r\n\r\n        document.getElementById(\"");
        @__w.Write(this.DivFooter.ClientID);
        @__w.Write("\").offsetParent.width = document.getElementById(\"");
        @__w.Write(this.CameraPicture.ClientID);
        @__w.Write("\").width + 5;\r\n    }\r\n\r\n    function changeSrc(rfms, src, iscamready) {\r\n        var Pic = document.getElementById(\"");
        @__w.Write(this.CameraPicture.ClientID);
        // changeSrc reloads only while iscamready equals 1 and rfms equals 0; the hidden-field
        // values are strings, and JavaScript's loose == turns "1" and "0" into numbers for the
        // comparison.
        @__w.Write("\");\r\n        var dt = new Date();\r\n        var time = dt.getMilliseconds();\r\n\r\n        if (iscamready == 1) {\r\n            if (rfms == 0) {\r\n                Pic.src = src + \"?\" + time;\r\n                setTimeout(\"changeSrc(document.getElementById('");
        @__w.Write(this.HiddenFieldRefreshSpeedInMs.ClientID);
        // Each pass appends "?" plus the current milliseconds (0 to 999) as a query string, and
        // then queues itself with a delay of 0, re-reading both hidden fields on every call.
        @__w.Write("').value, '\" + src + \"', document.getElementById('");
        @__w.Write(this.HiddenFieldIsCamReady.ClientID);
        // The original src string is embedded in the queued call, so each reload appends a single
        // fresh query string to that base instead of stacking them.
        @__w.Write("').value)\", 0);\r\n            }\r\n        }\r\n    }\r\n\r\n    function updateSourceField(source) {\r\n        document.getElementById('");
        @__w.Write(this.HiddenFieldSource.ClientID);
        // fps_5 starts the reload loop with a speed of 0 and the picture's current src; if
        // IsCamReady is not 1, nothing happens.
        @__w.Write("').value = source;\r\n    }\r\n\r\n    function fps_5() {\r\n        var IsCamReady = document.getElementById('");
        @__w.Write(this.HiddenFieldIsCamReady.ClientID);
        @__w.Write("').value;\r\n        var Pic = document.getElementById(\"");
        @__w.Write(this.CameraPicture.ClientID);
        @__w.Write("\");\r\n        changeSrc(0, Pic.src, IsCamReady);\r\n    }\r\n\r\n    function fps_1() {\r\n        var Pic = document.getElementById(\"");
        @__w.Write(this.CameraPicture.ClientID);
        // fps_1 and fps_2 do the same thing: point the picture at the fixed image path and record
        // the resolved src in the source hidden field.
        @__w.Write("\");\r\n        Pic.src = \"/BankLight/img/CameraPicture.jpg\";\r\n        updateSourceField(Pic.src);\r\n    }\r\n\r\n    function fps_2() {\r\n        var Pic = document.getElementById(\"");
        @__w.Write(this.CameraPicture.ClientID);
        @__w.Write("\");\r\n        Pic.src = \"/BankLight/img/CameraPicture.jpg\";\r\n        updateSourceField(Pic.src);\r\n    }\r\n\r\n    function Timer_Tick(sender, e) {\r\n        var CompareValue;\r\n        var DivFps = document.getElementById(\"");
        @__w.Write(this.DivFps.ClientID);
        // The client Timer_Tick returns early when DivFps is absent, then walks bar IDs 0 to 9 and
        // skips any bar that is not in the page.
        @__w.Write("\");\r\n        if (DivFps == null)\r\n            return;\r\n\r\n        for (num = 0; num < 10; num++) {\r\n            var ID = \"");
        @__w.Write(this.CameraPicture.ClientID);
        // Each bar's fps_value is compared with SecondsForTimer and then raised by 0.1. For
        // example, 1.0 turns grey (#f0f0f0) and becomes 1.1, and on the next call 1.1 exceeds 1
        // and turns green. toFixed(1) stores the value back as a one-decimal string.
        @__w.Write("_Fps[\" + num + \"]\";\r\n            var Fps_Bar_Object = document.getElementById(ID);\r\n\r\n            if (Fps_Bar_Object == null)\r\n                continue;\r\n            CompareValue = Fps_Bar_Object.getAttribute('fps_value');\r\n\r\n            if (CompareValue <= SecondsForTimer)\r\n                Fps_Bar_Object.style.backgroundColor = \"#f0f0f0\";\r\n            else\r\n                Fps_Bar_Object.style.backgroundColor = \"#00ff00\";\r\n\r\n            CompareValue = (parseFloat(CompareValue) + .1).toFixed(1);\r\n            Fps_Bar_Object.setAttribute('fps_value', CompareValue);\r\n        }\r\n    }\r\n</script>\r\n\r\n<script type=\"text/javascript\">\r\n    var DivFpsElement = document.getElementById(\"");
        @__w.Write(this.DivFps.ClientID);
        // This second block runs inline as soon as the parser reaches it, so the sizes are set
        // from whatever dimensions the image has at that moment.
        @__w.Write("\");\r\n    var DivCameraPicture = document.getElementById(\"");
        @__w.Write(this.CameraPicture.ClientID);
        @__w.Write("\").parentElement;\r\n    DivCameraPicture.height = document.getElementById(\"");
        @__w.Write(this.CameraPicture.ClientID);
        @__w.Write("\").height + 5;\r\n    DivCameraPicture.width = document.getElementById(\"");
        @__w.Write(this.CameraPicture.ClientID);
        // DivFps is resized only if it is present; an image 640 wide gives DivFps a style width of
        // 630px.
        @__w.Write("\").width + 5;\r\n    if (DivFpsElement != null)\r\n        DivFpsElement.style.width = (document.getElementById(\"");
        @__w.Write(this.CameraPicture.ClientID);
        @__w.Write("\").width - 10) + \"px\";\r\n    if (document.getElementById(\"");
        @__w.Write(this.CameraPicture.ClientID);
        // When the picture's src reads as empty, it falls back to the fixed image path that fps_1
        // and fps_2 also use.
        @__w.Write("\").src == \"\")\r\n        document.getElementById(\"");
        @__w.Write(this.CameraPicture.ClientID);
        @__w.Write("\").src = \"/BankLight/img/CameraPicture.jpg\";\r\n</script>\r\n");
        // The timer panel is rendered last, after both script blocks.
        parameterContainer.Controls[2].RenderControl(@__w);
        @__w.Write("\r\n");
    }
    
    [System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
    protected override void FrameworkInitialize() {
        // The base initialization runs first; the tree is built afterwards, so the control is set
        // up before children are added and the render delegate replaces default rendering.
        base.FrameworkInitialize();
        this.@__BuildControl__control1(this);
    }
}
}
