  /*
   * Builds the server-side control tree for the panel page and serves requests for it. The output
   * is an XHTML page. Its head holds a title, a viewport meta tag and three stylesheet links. Its
   * body holds one form, which contains a script manager, hidden state fields, hidden postback
   * buttons, a floating toolbar of button user controls, three conditionally refreshed update
   * panels and two popup iframes. The constructor fills three static fields once per process, and
   * FrameworkInitialize builds a fresh tree for every request from them. Each builder creates its
   * control, stores it in a field declared by the base class, sets its properties and returns it,
   * so the parent can add it in document order.
   */
  namespace ASP {
    using System;
    using System.Web;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.HtmlControls;
    using System.Web.Security;
    using System.Globalization;
    using System.Web.Configuration;
    using System.IO;
    using InterfacesAndClasses;
    using HouseBaseData;
    using System.Security.Authentication;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.MobileControls;
    
    
    /// <summary>
    /// Derives from Panels_Computer_Panel_ShowPanel, which must declare every field assigned below
    /// (PanelName, PrgMode, MainForm and the rest) and every click handler wired below, or this
    /// class will not compile. Implementing IHttpHandler lets the runtime hand a request straight
    /// to ProcessRequest.
    /// </summary>
    public class panels_computer_panel_showpanel_aspx : Panels_Computer_Panel_ShowPanel, System.Web.IHttpHandler {
        
        /// <summary>
        /// Static, so it is shared by every instance of the page in the process. It is false until
        /// the first constructor has filled the string resource and dependency fields, then true,
        /// so later constructors skip that work.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the object returned by ReadStringResource. FrameworkInitialize hands it to
        /// SetStringResourcePointer on every request, which is what lets the resource-based literal
        /// controls in the form pull their markup from it.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Holds the dependency list in the wrapped form produced by GetWrappedFileDependencies. It
        /// is built once in the constructor and attached to each instance in FrameworkInitialize
        /// through AddWrappedFileDependencies.
        /// </summary>
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_panel_showpanel_aspx() {
            string[] dependencies;
            // Paths inside the page that are written relative to the page itself are resolved
            // against this location, so the value has to match where the page actually lives.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Panel/ShowPanel.aspx";
            if ((ASP.panels_computer_panel_showpanel_aspx.@__initialized == false)) {
                ASP.panels_computer_panel_showpanel_aspx.@__stringResource = this.ReadStringResource();
                // The array size is fixed at 16 and must equal the number of slots filled below
                // (indexes 0 to 15). Adding a dependency without growing the array throws
                // IndexOutOfRangeException. Growing it without filling the new slot leaves a null
                // entry in the list.
                dependencies = new string[16];
                dependencies[0] = "~/UserControls/Keypad.ascx.cs";
                dependencies[1] = "~/UserControls/RefreshPicture.ascx.cs";
                dependencies[2] = "~/UserControls/Button.ascx";
                dependencies[3] = "~/UserControls/Keypad.ascx";
                dependencies[4] = "~/UserControls/Slider.ascx";
                dependencies[5] = "~/UserControls/CameraPicture.ascx.cs";
                dependencies[6] = "~/UserControls/Button.ascx.cs";
                dependencies[7] = "~/Panels/Computer/Panel/ShowPanel.aspx.cs";
                dependencies[8] = "~/UserControls/Label.ascx";
                dependencies[9] = "~/Panels/Computer/Panel/ShowPanel.aspx";
                dependencies[10] = "~/UserControls/Label.ascx.cs";
                dependencies[11] = "~/UserControls/Frame.ascx.cs";
                dependencies[12] = "~/UserControls/RefreshPicture.ascx";
                dependencies[13] = "~/UserControls/Frame.ascx";
                dependencies[14] = "~/UserControls/Slider.ascx.cs";
                dependencies[15] = "~/UserControls/CameraPicture.ascx";
                // The list pairs each user control's markup with its code file, and also includes
                // this page's own markup and code file. When any listed file changes, the page is
                // treated as out of date.
                ASP.panels_computer_panel_showpanel_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // The flag is set last, after both static fields hold values, so no instance that
                // sees true can find either field still unset.
                ASP.panels_computer_panel_showpanel_aspx.@__initialized = true;
            }
          }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Literal @__BuildControlPanelName() {
            System.Web.UI.WebControls.Literal @__ctrl;
            // The same pattern runs through most builders. If
            // WebObjectActivatorStandIn.WebObjectActivator is set, the instance comes from its
            // GetService call and is cast to the expected type. A wrong type throws
            // InvalidCastException, and a null result fails at the first property set. Otherwise a
            // plain instance is created with new.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Literal();
            }
            // The field is assigned before the ID, and before the control joins any parent, so
            // page code can reach the control through PanelName once the tree is built.
            this.PanelName = @__ctrl;
            @__ctrl.ID = "PanelName";
            return @__ctrl;
          }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTitle @__BuildControl__control3() {
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlTitle)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTitle))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            }
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The fixed prefix goes in first, so the panel name always follows it in the title.
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("altaVio Solutions - "));
            System.Web.UI.WebControls.Literal __ctrl1 = this.@__BuildControlPanelName();
            _parser.AddParsedSubObject(__ctrl1);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlMeta @__BuildControl__control4() {
            System.Web.UI.HtmlControls.HtmlMeta @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlMeta)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlMeta))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlMeta();
            }
            @__ctrl.Name = "viewport";
            // The two string pieces are joined into one content value. Because minimum-scale and
            // maximum-scale are both 1.0, equal to initial-scale, browsers that honour the tag
            // keep the page at 1.0 zoom.
            @__ctrl.Content = "width=device-width, height=device-height, initial-scale=1.0, minimum-scale=1.0, maximum-sc" +
                "ale=1.0";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlAltaVioStyleSheet() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            this.AltaVioStyleSheet = @__ctrl;
            @__ctrl.ID = "AltaVioStyleSheet";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // The tilde path is resolved against the application root when the link renders. The
            // query string is part of the URL, so changing its value gives a new URL, and browsers
            // fetch the file again instead of reusing a cached copy.
            @__ctrl.Href = "~/css/altavio.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control5() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio-icons.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlAltaVioStyleDisableSelection() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            this.AltaVioStyleDisableSelection = @__ctrl;
            @__ctrl.ID = "AltaVioStyleDisableSelection";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio-disable-selection.css?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlHead @__BuildControl__control2() {
            System.Web.UI.HtmlControls.HtmlHead @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlHead("head");
            System.Web.UI.HtmlControls.HtmlTitle __ctrl1 = this.@__BuildControl__control3();
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(__ctrl1);
            System.Web.UI.HtmlControls.HtmlMeta __ctrl2 = this.@__BuildControl__control4();
            _parser.AddParsedSubObject(__ctrl2);
            System.Web.UI.HtmlControls.HtmlLink __ctrl3 = this.@__BuildControlAltaVioStyleSheet();
            _parser.AddParsedSubObject(__ctrl3);
            System.Web.UI.HtmlControls.HtmlLink __ctrl4 = this.@__BuildControl__control5();
            _parser.AddParsedSubObject(__ctrl4);
            System.Web.UI.HtmlControls.HtmlLink __ctrl5 = this.@__BuildControlAltaVioStyleDisableSelection();
            _parser.AddParsedSubObject(__ctrl5);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.ScriptReference @__BuildControl__control7() {
            // ScriptReference is a plain object, not a control, so it skips the activator, the ID
            // and the field. The path points at a jQuery file under the scripts folder.
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/jquery/jquery-2.1.4.min.js";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.ScriptReference @__BuildControl__control8() {
            // References the script whose file name says it handles repeated postbacks. The query
            // suffix changes the URL in the same way as the stylesheet links do.
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/altavio-ignore-multiple-postbacks.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.ScriptReference @__BuildControl__control9() {
            // References the site's general script file. It uses the same query suffix as the
            // other site files.
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/altavio.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.ScriptReference @__BuildControl__control10() {
            // References the panel script. The inline handlers on the page body and the page div
            // call functions by name, such as panelMouseMove and showHideContextMenuOnRightClick,
            // and the toolbar buttons call others, but their definitions are not in this file.
            System.Web.UI.ScriptReference @__ctrl = new System.Web.UI.ScriptReference();
            @__ctrl.Path = "~/scripts/altavio-panel.js?rev16382";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control6(System.Web.UI.ScriptReferenceCollection @__ctrl) {
            System.Web.UI.ScriptReference __ctrl1 = this.@__BuildControl__control7();
            @__ctrl.Add(__ctrl1);
            System.Web.UI.ScriptReference __ctrl2 = this.@__BuildControl__control8();
            @__ctrl.Add(__ctrl2);
            System.Web.UI.ScriptReference __ctrl3 = this.@__BuildControl__control9();
            @__ctrl.Add(__ctrl3);
            System.Web.UI.ScriptReference __ctrl4 = this.@__BuildControl__control10();
            @__ctrl.Add(__ctrl4);
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.ScriptManager @__BuildControlMainScriptManager() {
            System.Web.UI.ScriptManager @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.ScriptManager)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.ScriptManager))));
            }
            else {
                @__ctrl = new System.Web.UI.ScriptManager();
            }
            this.MainScriptManager = @__ctrl;
            @__ctrl.ID = "MainScriptManager";
            @__ctrl.EnablePartialRendering = true;
            // The Scripts collection is filled in place, on the manager's own collection, rather
            // than replaced. The manager must still be added to the form ahead of any update
            // panel, because the panels need a script manager that appears before them.
            this.@__BuildControl__control6(@__ctrl.Scripts);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlPrgMode() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.PrgMode = @__ctrl;
            @__ctrl.ID = "PrgMode";
            @__ctrl.Value = "0";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlParam1() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.Param1 = @__ctrl;
            @__ctrl.ID = "Param1";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlParam2() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.Param2 = @__ctrl;
            @__ctrl.ID = "Param2";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlParam3() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.Param3 = @__ctrl;
            @__ctrl.ID = "Param3";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlP1() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.P1 = @__ctrl;
            @__ctrl.ID = "P1";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlP2() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.P2 = @__ctrl;
            @__ctrl.ID = "P2";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlP3() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.P3 = @__ctrl;
            @__ctrl.ID = "P3";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlP4() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.P4 = @__ctrl;
            @__ctrl.ID = "P4";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlP5() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.P5 = @__ctrl;
            @__ctrl.ID = "P5";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlP6() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.P6 = @__ctrl;
            @__ctrl.ID = "P6";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlP7() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.P7 = @__ctrl;
            @__ctrl.ID = "P7";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlP8() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.P8 = @__ctrl;
            @__ctrl.ID = "P8";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlP9() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.P9 = @__ctrl;
            @__ctrl.ID = "P9";
            @__ctrl.Value = "";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Button @__BuildControlSavePositionButton() {
            System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Button();
            }
            this.SavePositionButton = @__ctrl;
            // The theme's stylesheet skin is applied before the ID, the style and the handler are
            // set, so any later explicit setting overrides what the skin supplied.
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "SavePositionButton";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            @__ctrl.Click += new System.EventHandler(this.@ClickSavePosition);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Button @__BuildControlSaveResizeButton() {
            System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Button();
            }
            this.SaveResizeButton = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "SaveResizeButton";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            @__ctrl.Click += new System.EventHandler(this.@ClickSaveResize);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Button @__BuildControlNewElementButton() {
            System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Button();
            }
            this.NewElementButton = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "NewElementButton";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            @__ctrl.Click += new System.EventHandler(this.@ClickNewElement);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Button @__BuildControlEditElementButton() {
            System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Button();
            }
            this.EditElementButton = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "EditElementButton";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            @__ctrl.Click += new System.EventHandler(this.@ClickEditElement);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonEditPanel() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonEditPanel = @__ctrl;
            // InitializeAsUserControl ties the control to this page before its ID and properties
            // are set, and every Button user control builder below repeats this step in the same
            // place.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonEditPanel";
            ((global::UserControls_Button)(@__ctrl)).Width = 30;
            ((global::UserControls_Button)(@__ctrl)).Height = 20;
            ((global::UserControls_Button)(@__ctrl)).Opaque = "0";
            ((global::UserControls_Button)(@__ctrl)).Symbol = "tmi-gear2";
            ((global::UserControls_Button)(@__ctrl)).SymbolColor = "white";
            ((global::UserControls_Button)(@__ctrl)).TextSize = "10";
            ((global::UserControls_Button)(@__ctrl)).Tooltip = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIGURE"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.@ClickEdit);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivButtonEditPanel() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonEditPanel = @__ctrl;
            @__ctrl.ID = "DivButtonEditPanel";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "float:right");
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            UserControls_Button __ctrl1 = this.@__BuildControlButtonEditPanel();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonConvert() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonConvert = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonConvert";
            ((global::UserControls_Button)(@__ctrl)).Width = 80;
            ((global::UserControls_Button)(@__ctrl)).Height = 20;
            ((global::UserControls_Button)(@__ctrl)).Opaque = "0";
            ((global::UserControls_Button)(@__ctrl)).PressTextColor = "EEEEEE";
            ((global::UserControls_Button)(@__ctrl)).TextSize = "10";
            ((global::UserControls_Button)(@__ctrl)).Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_CONVERT"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Tooltip = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "SHOW_PANEL_BUTTON_CONVERT_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.@ClickConvert);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivButtonConvert() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonConvert = @__ctrl;
            @__ctrl.ID = "DivButtonConvert";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "float:right");
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            UserControls_Button __ctrl1 = this.@__BuildControlButtonConvert();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonProgrammingMode() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonProgrammingMode = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonProgrammingMode";
            ((global::UserControls_Button)(@__ctrl)).Type = "Press";
            ((global::UserControls_Button)(@__ctrl)).Width = 30;
            ((global::UserControls_Button)(@__ctrl)).Height = 20;
            ((global::UserControls_Button)(@__ctrl)).PressColor = "FF0000";
            ((global::UserControls_Button)(@__ctrl)).Opaque = "0";
            ((global::UserControls_Button)(@__ctrl)).Symbol = "tmi-pen";
            ((global::UserControls_Button)(@__ctrl)).SymbolColor = "white";
            ((global::UserControls_Button)(@__ctrl)).TextSize = "10";
            ((global::UserControls_Button)(@__ctrl)).OnClientClick = "togglePrgMode();";
            ((global::UserControls_Button)(@__ctrl)).Tooltip = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "SHOW_PANEL_BUTTON_PRG_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.@ClickPrg);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivButtonProgrammingMode() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonProgrammingMode = @__ctrl;
            @__ctrl.ID = "DivButtonProgrammingMode";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "float:right");
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            UserControls_Button __ctrl1 = this.@__BuildControlButtonProgrammingMode();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonSaveConvert() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonSaveConvert = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonSaveConvert";
            ((global::UserControls_Button)(@__ctrl)).Width = 50;
            ((global::UserControls_Button)(@__ctrl)).Height = 20;
            ((global::UserControls_Button)(@__ctrl)).Opaque = "40";
            ((global::UserControls_Button)(@__ctrl)).PressTextColor = "EEEEEE";
            ((global::UserControls_Button)(@__ctrl)).TextSize = "10";
            ((global::UserControls_Button)(@__ctrl)).Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_SAVE"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Tooltip = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "SHOW_PANEL_BUTTON_SAVE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.@ClickSaveConvert);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivButtonSaveConvert() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonSaveConvert = @__ctrl;
            @__ctrl.ID = "DivButtonSaveConvert";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "float:right");
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            UserControls_Button __ctrl1 = this.@__BuildControlButtonSaveConvert();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonUndoConvert() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonUndoConvert = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonUndoConvert";
            ((global::UserControls_Button)(@__ctrl)).Width = 50;
            ((global::UserControls_Button)(@__ctrl)).Height = 20;
            ((global::UserControls_Button)(@__ctrl)).Opaque = "40";
            ((global::UserControls_Button)(@__ctrl)).PressTextColor = "EEEEEE";
            ((global::UserControls_Button)(@__ctrl)).TextSize = "10";
            ((global::UserControls_Button)(@__ctrl)).Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_UNDO"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Tooltip = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "SHOW_PANEL_BUTTON_UNDO_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.@ClickUndoConvert);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivButtonUndoConvert() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonUndoConvert = @__ctrl;
            @__ctrl.ID = "DivButtonUndoConvert";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "float:right");
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            UserControls_Button __ctrl1 = this.@__BuildControlButtonUndoConvert();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonPaste() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonPaste = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonPaste";
            ((global::UserControls_Button)(@__ctrl)).Width = 50;
            ((global::UserControls_Button)(@__ctrl)).Height = 20;
            ((global::UserControls_Button)(@__ctrl)).Opaque = "80";
            ((global::UserControls_Button)(@__ctrl)).PressTextColor = "EEEEEE";
            ((global::UserControls_Button)(@__ctrl)).TextSize = "10";
            ((global::UserControls_Button)(@__ctrl)).OnClientClick = "pasteElements();";
            ((global::UserControls_Button)(@__ctrl)).Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_PASTE"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.@ClickPasteElements);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivButtonPaste() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonPaste = @__ctrl;
            @__ctrl.ID = "DivButtonPaste";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "float:right");
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            UserControls_Button __ctrl1 = this.@__BuildControlButtonPaste();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonCopy() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonCopy = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonCopy";
            ((global::UserControls_Button)(@__ctrl)).Width = 50;
            ((global::UserControls_Button)(@__ctrl)).Height = 20;
            ((global::UserControls_Button)(@__ctrl)).Opaque = "80";
            ((global::UserControls_Button)(@__ctrl)).PressTextColor = "EEEEEE";
            ((global::UserControls_Button)(@__ctrl)).TextSize = "10";
            ((global::UserControls_Button)(@__ctrl)).OnClientClick = "copySelectedElements();";
            ((global::UserControls_Button)(@__ctrl)).Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_COPY"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.@ClickCopyElements);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonCut() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonCut = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonCut";
            ((global::UserControls_Button)(@__ctrl)).Width = 50;
            ((global::UserControls_Button)(@__ctrl)).Height = 20;
            ((global::UserControls_Button)(@__ctrl)).Opaque = "80";
            ((global::UserControls_Button)(@__ctrl)).PressTextColor = "EEEEEE";
            ((global::UserControls_Button)(@__ctrl)).TextSize = "10";
            ((global::UserControls_Button)(@__ctrl)).OnClientClick = "cutSelectedElements();";
            ((global::UserControls_Button)(@__ctrl)).Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_CUT"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.@ClickCutElements);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonDelete() {
            usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new usercontrols_button_ascx();
            }
            this.ButtonDelete = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDelete";
            ((global::UserControls_Button)(@__ctrl)).Width = 50;
            ((global::UserControls_Button)(@__ctrl)).Height = 20;
            ((global::UserControls_Button)(@__ctrl)).Opaque = "80";
            ((global::UserControls_Button)(@__ctrl)).PressTextColor = "EEEEEE";
            ((global::UserControls_Button)(@__ctrl)).TextSize = "10";
            ((global::UserControls_Button)(@__ctrl)).OnClientClick = "deleteSelectedElements(this); return false;";
            ((global::UserControls_Button)(@__ctrl)).Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_DELETE"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.@ClickDeleteElements);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivButtonCutCopyDelete() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonCutCopyDelete = @__ctrl;
            @__ctrl.ID = "DivButtonCutCopyDelete";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "float:right;display:none");
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            UserControls_Button __ctrl1 = this.@__BuildControlButtonCopy();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            UserControls_Button __ctrl2 = this.@__BuildControlButtonCut();
            _parser.AddParsedSubObject(__ctrl2);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            UserControls_Button __ctrl3 = this.@__BuildControlButtonDelete();
            _parser.AddParsedSubObject(__ctrl3);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivButtonsManipulate() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.DivButtonsManipulate = @__ctrl;
            @__ctrl.ID = "DivButtonsManipulate";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "position:absolute;top:40px;right:8px;z-index:99");
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1 = this.@__BuildControlDivButtonPaste();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl2 = this.@__BuildControlDivButtonCutCopyDelete();
            _parser.AddParsedSubObject(__ctrl2);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Button @__BuildControlAutoPostBack() {
            System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Button();
            }
            this.AutoPostBack = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "AutoPostBack";
            // ClientIDMode.Static makes the rendered id exactly "AutoPostBack", whatever naming
            // containers surround the button, so browser code can find it by that fixed id.
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            @__ctrl.Click += new System.EventHandler(this.@AutoPostBack_OnTick);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control11(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.WebControls.Button __ctrl1 = this.@__BuildControlAutoPostBack();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanelAutoPostBack() {
            System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelAutoPostBack = @__ctrl;
            // Only the template is set here. The builder method runs when the panel instantiates
            // its content, so the AutoPostBack field stays unset until that happens.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control11));
            @__ctrl.ID = "UpdatePanelAutoPostBack";
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlContentWithinUpdatePanel() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.ContentWithinUpdatePanel = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ContentWithinUpdatePanel";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control12(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1 = this.@__BuildControlContentWithinUpdatePanel();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanel() {
            System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanel = @__ctrl;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control12));
            @__ctrl.ID = "UpdatePanel";
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldPicHash() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.HiddenFieldPicHash = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldPicHash";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlContentWithinUpdatePanelPic() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.ContentWithinUpdatePanelPic = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "ContentWithinUpdatePanelPic";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control13(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.WebControls.HiddenField __ctrl1 = this.@__BuildControlHiddenFieldPicHash();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl2 = this.@__BuildControlContentWithinUpdatePanelPic();
            _parser.AddParsedSubObject(__ctrl2);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanelPic() {
            System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelPic = @__ctrl;
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control13));
            @__ctrl.ID = "UpdatePanelPic";
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlContent() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.Content = @__ctrl;
            @__ctrl.ID = "Content";
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.UpdatePanel __ctrl1 = this.@__BuildControlUpdatePanelAutoPostBack();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.UpdatePanel __ctrl2 = this.@__BuildControlUpdatePanel();
            _parser.AddParsedSubObject(__ctrl2);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));
            System.Web.UI.UpdatePanel __ctrl3 = this.@__BuildControlUpdatePanelPic();
            _parser.AddParsedSubObject(__ctrl3);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlInputHidden @__BuildControlActivePopUp() {
            System.Web.UI.HtmlControls.HtmlInputHidden @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlInputHidden)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlInputHidden))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlInputHidden();
            }
            this.ActivePopUp = @__ctrl;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "hidden");
            @__ctrl.ID = "ActivePopUp";
            @__ctrl.Name = "ActivePopUp";
            @__ctrl.Value = "1";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        // The iframes are HtmlGenericControls: Mono 6.8 has no HtmlIframe.
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlIFramePopUp1() {
            // Creates the first popup iframe and stores it in IFramePopUp1. Both iframes carry the
            // same name attribute, "IFramePopUp", so targeting by name cannot tell them apart.
            // Code that needs one particular frame has to use its ID.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlGenericControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlGenericControl))));
            }
            else {
                // The fallback path passes "iframe" as the tag name, so the element renders as an
                // iframe.
                @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("iframe");
            }
            this.IFramePopUp1 = @__ctrl;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("name", "IFramePopUp");
            @__ctrl.ID = "IFramePopUp1";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("width", "99%");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("height", "99%");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("frameborder", "0");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "overflow:auto");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("scrolling", "no");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("allowtransparency", "true");
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlIFramePopUp2() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlGenericControl)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlGenericControl))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("iframe");
            }
            this.IFramePopUp2 = @__ctrl;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("name", "IFramePopUp");
            @__ctrl.ID = "IFramePopUp2";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("width", "99%");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("height", "99%");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("frameborder", "0");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "overflow:auto");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("scrolling", "no");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("allowtransparency", "true");
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlForm @__BuildControlMainForm() {
            System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlForm)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlForm))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlForm();
            }
            this.MainForm = @__ctrl;
            @__ctrl.ID = "MainForm";
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.ScriptManager __ctrl1 = this.@__BuildControlMainScriptManager();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.HiddenField __ctrl2 = this.@__BuildControlPrgMode();
            _parser.AddParsedSubObject(__ctrl2);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.HiddenField __ctrl3 = this.@__BuildControlParam1();
            _parser.AddParsedSubObject(__ctrl3);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.HiddenField __ctrl4 = this.@__BuildControlParam2();
            _parser.AddParsedSubObject(__ctrl4);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.HiddenField __ctrl5 = this.@__BuildControlParam3();
            _parser.AddParsedSubObject(__ctrl5);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.HiddenField __ctrl6 = this.@__BuildControlP1();
            _parser.AddParsedSubObject(__ctrl6);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.HiddenField __ctrl7 = this.@__BuildControlP2();
            _parser.AddParsedSubObject(__ctrl7);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.HiddenField __ctrl8 = this.@__BuildControlP3();
            _parser.AddParsedSubObject(__ctrl8);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.HiddenField __ctrl9 = this.@__BuildControlP4();
            _parser.AddParsedSubObject(__ctrl9);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.HiddenField __ctrl10 = this.@__BuildControlP5();
            _parser.AddParsedSubObject(__ctrl10);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.HiddenField __ctrl11 = this.@__BuildControlP6();
            _parser.AddParsedSubObject(__ctrl11);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.HiddenField __ctrl12 = this.@__BuildControlP7();
            _parser.AddParsedSubObject(__ctrl12);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.HiddenField __ctrl13 = this.@__BuildControlP8();
            _parser.AddParsedSubObject(__ctrl13);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.HiddenField __ctrl14 = this.@__BuildControlP9();
            _parser.AddParsedSubObject(__ctrl14);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.Button __ctrl15 = this.@__BuildControlSavePositionButton();
            _parser.AddParsedSubObject(__ctrl15);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.Button __ctrl16 = this.@__BuildControlSaveResizeButton();
            _parser.AddParsedSubObject(__ctrl16);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.Button __ctrl17 = this.@__BuildControlNewElementButton();
            _parser.AddParsedSubObject(__ctrl17);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.Button __ctrl18 = this.@__BuildControlEditElementButton();
            _parser.AddParsedSubObject(__ctrl18);
            // Adds markup read from the string resource instead of a literal string. This only
            // works because FrameworkInitialize sets the resource pointer before the tree is
            // built. The closing div tag that follows the undo wrapper has no opening tag in any
            // literal added since, so it has to match an element opened in this resource markup.
            _parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(274, 745, true));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl19 = this.@__BuildControlDivButtonEditPanel();
            _parser.AddParsedSubObject(__ctrl19);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl20 = this.@__BuildControlDivButtonConvert();
            _parser.AddParsedSubObject(__ctrl20);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl21 = this.@__BuildControlDivButtonProgrammingMode();
            _parser.AddParsedSubObject(__ctrl21);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl22 = this.@__BuildControlDivButtonSaveConvert();
            _parser.AddParsedSubObject(__ctrl22);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl23 = this.@__BuildControlDivButtonUndoConvert();
            _parser.AddParsedSubObject(__ctrl23);
            // Ends the toolbar with the closing div tag described above. Any change to how many
            // elements the resource markup opens has to be matched here.
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n</div>\r\n\r\n"));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl24 = this.@__BuildControlDivButtonsManipulate();
            _parser.AddParsedSubObject(__ctrl24);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl25 = this.@__BuildControlContent();
            _parser.AddParsedSubObject(__ctrl25);
            // A second block of resource-based markup, sitting between the content panels and the
            // popup elements. It also depends on the string resource pointer being set first.
            _parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(1019, 462, true));
            System.Web.UI.HtmlControls.HtmlInputHidden __ctrl26 = this.@__BuildControlActivePopUp();
            _parser.AddParsedSubObject(__ctrl26);
            // DivPopUp1 is written as plain markup, not as a server control, so server code cannot
            // reach it. It starts hidden, 250 by 200 pixels at the top left, with z-index 100.
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div id=\"DivPopUp1\" onclick=\"\" style=\"display:none;position:absolute;top:0px;le" +
                    "ft:0px;width:250px;height:200px;overflow:hidden;z-index:100\">\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl27 = this.@__BuildControlIFramePopUp1();
            _parser.AddParsedSubObject(__ctrl27);
            // Closes the first popup div and writes DivPopUp2 with the same hidden, 250 by 200,
            // z-index 100 style as DivPopUp1.
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div id=\"DivPopUp2\" onclick=\"\" style=\"display:none;position" +
                    ":absolute;top:0px;left:0px;width:250px;height:200px;overflow:hidden;z-index:100" +
                    "\">\r\n        "));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl28 = this.@__BuildControlIFramePopUp2();
            _parser.AddParsedSubObject(__ctrl28);
            // After closing DivPopUp2, it writes one more closing div tag. No server control
            // renders an unclosed opening tag, so this tag has to match an element opened in one
            // of the two resource-based markup blocks.
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n</div>\r\n\r\n"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlPageDiv() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.PageDiv = @__ctrl;
            @__ctrl.ID = "PageDiv";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onmousemove", "panelMouseMove(event);");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onmousedown", "panelMouseDown(event);");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onmouseup", "panelMouseUp(event);");
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.HtmlControls.HtmlForm __ctrl1 = this.@__BuildControlMainForm();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlPageBody() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("body");
            this.PageBody = @__ctrl;
            @__ctrl.ID = "PageBody";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("oncontextmenu", "return showHideContextMenuOnRightClick(event);");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onselectstart", "return false;");
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1 = this.@__BuildControlPageDiv();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(panels_computer_panel_showpanel_aspx @__ctrl) {
            @__ctrl.EnableViewState = true;
            // InitializeCulture runs before any child is built, so the global resource lookups in
            // the button builders, which use the current culture, already see the culture it sets.
            this.InitializeCulture();
            System.Web.UI.IParserAccessor _parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<!DOCTYPE html PUBLIC \"-//W3C//DTD XHTML 1.0 Transitional//EN\" \"http://" +
                    "www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd\">\r\n\r\n<html xmlns=\"http://ww" +
                    "w.w3.org/1999/xhtml\">\r\n"));
            System.Web.UI.HtmlControls.HtmlHead __ctrl1 = this.@__BuildControl__control2();
            _parser.AddParsedSubObject(__ctrl1);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl2 = this.@__BuildControlPageBody();
            _parser.AddParsedSubObject(__ctrl2);
            _parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n</html>"));
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Points the page at the shared resource read in the constructor, starting at offset
            // 0.
            base.SetStringResourcePointer(ASP.panels_computer_panel_showpanel_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(ASP.panels_computer_panel_showpanel_aspx.@__fileDependencies);
            // Turns on request validation, so form values, the query string and cookies are
            // checked when they are read, and values that look like markup raise an exception
            // instead of reaching page code.
            this.Request.ValidateInput();
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return 1479501059;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
