namespace ASP {
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.HtmlControls;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.WebControls.DataVisualization.Charting;


    /// <summary>
    /// Page class for the camera-only window. It has its own head, form and ScriptManager and no
    /// master page.
    /// </summary>
    public class panels_computer_assistants_videocamera_camerawindow_aspx : global::Panels_Computer_Assistants_VideoCamera_CameraWindow, System.Web.IHttpHandler {
        #pragma warning disable 219
        /// <summary>
        /// This works like the view page: one dependency list is shared across instances and filled
        /// by the first constructor.
        /// </summary>
        private static object @__stringResource;
        private static bool @__initialized;
        #pragma warning restore 219

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        public panels_computer_assistants_videocamera_camerawindow_aspx() {
            this.AppRelativeVirtualPath = @"~/Panels/Computer/Assistants/VideoCamera/CameraWindow.aspx"
            #pragma warning disable 162
            ;
            if ((@__initialized == false)) {
                // The list includes ViewVideoCamera.aspx, so a change there also invalidates this
                // window page.
                string[] @__content = new string[] {
                    @"Panels/Computer/Assistants/VideoCamera/CameraWindow.aspx" ,
                    @"~/Panels/Computer/Assistants/VideoCamera/ViewVideoCamera.aspx" ,
                    @"Panels/Computer/Assistants/VideoCamera/CameraWindow.aspx" ,
                    @"panels/computer/assistants/videocamera/camerawindow.aspx.cs" ,
                    @"Panels/Computer/Assistants/VideoCamera/CameraWindow.aspx" ,
                    @"~/Panels/Computer/Assistants/VideoCamera/ViewVideoCamera.aspx"};
                @__stringResource = GetWrappedFileDependencies(@__content);
                @__initialized = true;
            } 
            #pragma warning restore 162
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.WebControls.Literal @__BuildControlLiteralTitle() {
            global::System.Web.UI.WebControls.Literal @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.Literal();
            // The code-behind sets the window title through this literal. The fixed suffix follows
            // it inside the title element.
            this.LiteralTitle = @__ctrl;
            @__ctrl.ID = "LiteralTitle";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.HtmlControls.HtmlTitle @__BuildControlTitle() {
            global::System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTitle();
            global::System.Web.UI.WebControls.Literal __ctrl1;
            __ctrl1 = this.@__BuildControlLiteralTitle();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" - SeldeMex.org"));
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.HtmlControls.HtmlHead @__BuildControlHead() {
            global::System.Web.UI.HtmlControls.HtmlHead @__ctrl;
            // The server-side head lets the page render its title and lets ASP.NET add header
            // content.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlHead(@"head");
            global::System.Web.UI.HtmlControls.HtmlTitle __ctrl1;
            __ctrl1 = this.@__BuildControlTitle();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(__ctrl1);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private System.Web.UI.ScriptReference @__BuildControlVisi2Script() {
            System.Web.UI.ScriptReference @__ctrl;
            @__ctrl = new System.Web.UI.ScriptReference();
            // Order in this collection is load order in the browser.
            @__ctrl.Path = "~/Scripts/Visi2.js";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private System.Web.UI.ScriptReference @__BuildControlJQueryScript() {
            System.Web.UI.ScriptReference @__ctrl;
            @__ctrl = new System.Web.UI.ScriptReference();
            // jQuery must load before jquery-ui.js, which extends the jQuery object when it loads.
            @__ctrl.Path = "~/Scripts/jquery.js";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private System.Web.UI.ScriptReference @__BuildControlJQueryUiScript() {
            System.Web.UI.ScriptReference @__ctrl;
            @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/Scripts/jquery-ui.js";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private void @__BuildControltagScripts(System.Web.UI.ScriptReferenceCollection __ctrl) {
            System.Web.UI.ScriptReference __ctrl1;
            __ctrl1 = this.@__BuildControlVisi2Script();
            __ctrl.Add(__ctrl1);
            System.Web.UI.ScriptReference __ctrl2;
            __ctrl2 = this.@__BuildControlJQueryScript();
            __ctrl.Add(__ctrl2);
            System.Web.UI.ScriptReference __ctrl3;
            __ctrl3 = this.@__BuildControlJQueryUiScript();
            __ctrl.Add(__ctrl3);
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private System.Web.UI.ScriptManager @__BuildControlMainScriptManager() {
            System.Web.UI.ScriptManager @__ctrl;
            @__ctrl = new System.Web.UI.ScriptManager();
            this.MainScriptManager = @__ctrl;
            @__ctrl.ID = "MainScriptManager";
            // The scripts are registered before the manager is placed in the form, so they are
            // part of its first render.
            this.@__BuildControltagScripts(@__ctrl.Scripts);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private global::ASP.usercontrols_camerapicture_ascx @__BuildControlCameraPicture() {
            global::ASP.usercontrols_camerapicture_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_camerapicture_ascx();
            this.CameraPicture = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((System.Web.UI.Control)(@__ctrl)).ID = "CameraPicture";
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.HtmlControls.HtmlForm @__BuildControlMainForm() {
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlForm();
            this.MainForm = @__ctrl;
            @__ctrl.ID = "MainForm";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.ScriptManager __ctrl1;
            // The ScriptManager must sit inside the form and come before any control that uses it.
            // It is therefore added first.
            __ctrl1 = this.@__BuildControlMainScriptManager();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            global::ASP.usercontrols_camerapicture_ascx __ctrl2;
            // The picture control is created without size or camera. The code-behind has to set
            // them before rendering.
            __ctrl2 = this.@__BuildControlCameraPicture();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private void @__BuildControlPageBase(panels_computer_assistants_videocamera_camerawindow_aspx @__ctrl) {
            
            #line 1 "Panels/Computer/Assistants/VideoCamera/CameraWindow.aspx"
            // Culture is set before any control is created, so culture-dependent formatting in the
            // tree uses it.
            this.InitializeCulture();

            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
            System.Web.UI.HtmlControls.HtmlHead __ctrl1;
            __ctrl1 = this.@__BuildControlHead();
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
            System.Web.UI.HtmlControls.HtmlForm __ctrl2;
            __ctrl2 = this.@__BuildControlMainForm();
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        protected override void FrameworkInitialize() {
            // The tree is built first, then the dependencies are attached, then request input is
            // validated.
            base.FrameworkInitialize();
            this.@__BuildControlPageBase(this);
            this.AddWrappedFileDependencies(@__stringResource);
            this.Request.ValidateInput();
        }


        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        public override int GetTypeHashCode() {
            // This value feeds view-state validation. Changing it between render and postback
            // would make existing posted pages fail validation.
            return -2039034842;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        public override void ProcessRequest(HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
