#pragma warning disable 1591

namespace ASP {
    
    
    /// <summary>
    ///panels_computer_video_editconfig_aspx class.
    ///</summary>
    public class panels_computer_video_editconfig_aspx: global::Panels_Computer_Video_EditConfig, System.Web.IHttpHandler {
        
        #region private fields
        #region Instance fields
        private static object @__stringResource;
        
        private static object @__fileDependencies;
        #endregion
        #endregion
        
        /// <summary>
        ///panels_computer_video_editconfig_aspx constructor.
        ///</summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_video_editconfig_aspx() {
            this.AppRelativeVirtualPath = @"webpanel/panels_computer_video_editconfig.aspx";
            if ((ASP.panels_computer_video_editconfig_aspx.@__initialized == false)) {
                ASP.panels_computer_video_editconfig_aspx.@__stringResource = this.ReadStringResource();
                ASP.panels_computer_video_editconfig_aspx.@__fileDependencies = this.GetWrappedFileDependencies(new string[] {
                        "webpanel/bootstrap.css",
                        "webpanel/panels_computer_video_editconfig.aspx",
                        "__ASP.panels_computer_video_editconfig_aspx__StringResource1",
                        "__ASP.panels_computer_video_editconfig_aspx__StringResource0"});
                ASP.panels_computer_video_editconfig_aspx.@__initialized = true;
            }
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTitle @__BuildControlTitle() {
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            #line 1 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"Ads Konfiguration"));
            
            #line 1 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControl_AltaVioStyleSheet() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            #line 14 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            this.@AltaVioStyleSheet = @__ctrl;
            
            #line default
            #line hidden
            
            #line 14 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "AltaVioStyleSheet";
            
            #line default
            #line hidden
            
            #line 14 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            
            #line default
            #line hidden
            
            #line 14 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            
            #line default
            #line hidden
            
            #line 14 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Href = "styleBricks11.css";
            
            #line default
            #line hidden
            
            #line 14 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControl_panels_computer_video_editconfig_aspx_bootstrap__css() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            #line 15 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            
            #line default
            #line hidden
            
            #line 15 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            
            #line default
            #line hidden
            
            #line 15 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            
            #line default
            #line hidden
            
            #line 15 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Href = "bootstrap.css";
            
            #line default
            #line hidden
            
            #line 15 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlHead @__BuildControlHead() {
            System.Web.UI.HtmlControls.HtmlHead @__ctrl;
            #line 1 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.HtmlControls.HtmlHead(@"head");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            
            #line default
            #line hidden
            
            #line 1 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl1 = this.@__BuildControlTitle();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line 14 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            System.Web.UI.HtmlControls.HtmlLink @__ctrl2 = this.@__BuildControl_AltaVioStyleSheet();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line 15 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            System.Web.UI.HtmlControls.HtmlLink @__ctrl3 = this.@__BuildControl_panels_computer_video_editconfig_aspx_bootstrap__css();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl3);
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Render__control1));
            
            #line 1 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__Render__control1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            #line 1 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            ((System.Web.UI.Control)(parameterContainer.Controls[0])).RenderControl(@__w);

            
            #line default
            #line hidden
            
            #line 14 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            parameterContainer.Controls[1].RenderControl(@__w);

            
            #line default
            #line hidden
            
            #line 15 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
                    parameterContainer.Controls[(2)].RenderControl(@__w);

            
            #line default
            #line hidden
            #line hidden
            @__w.Write(@"
    <script type=""text/JavaScript"">
        /* this overrides the default CSS package names */
        document.write('<link rel=""styleSheet"" type=""text/css"" href=""');
        document.write('");
            
            #line 20 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
                     @__w.Write(this.Page.ResolveUrl("translator_editconfig.css"));
            
            #line default
            #line hidden
            @__w.Write(@"');
        document.write('"" />');
    </script>

    <script type=""text/javascript"" src=""");
            
            #line 24 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
     @__w.Write(this.Page.ResolveUrl("translator_editconfig.js"));
            
            #line default
            #line hidden
            @__w.Write(@""">
        var a=0; /*dummy*/
    </script>
");
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.ScriptManager @__BuildControlMainScriptManager() {
            System.Web.UI.ScriptManager @__ctrl;
            #line 163 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.ScriptManager();
            this.@MainScriptManager = @__ctrl;
            
            #line default
            #line hidden
            
            #line 163 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "MainScriptManager";
            
            #line default
            #line hidden
            
            #line 163 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlBackAds() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            #line 59 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            this.@BackAds = @__ctrl;
            
            #line default
            #line hidden
            
            #line 59 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.TemplateControl = this;
            
            #line default
            #line hidden
            
            #line 59 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "BackAds";
            
            #line default
            #line hidden
            
            #line 59 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControltitle() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            #line 63 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(@"title");
            this.@title = @__ctrl;
            
            #line default
            #line hidden
            
            #line 63 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            this.@title.TemplateControl = this;

            #line default
            #line hidden
            
            #line 63 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ID = "title";
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"AnzeigenFenster"));
            
            #line 63 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxConsumer() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 67 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxConsumer = @__ctrl;

            #line default
            #line hidden
            
            #line 67 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 67 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ID = "TextBoxConsumer";
            
            #line default
            #line hidden
            
            #line 67 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Enabled = false;

            #line default
            #line hidden
            
            #line 67 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);

            #line default
            #line hidden
            
            #line 67 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDescription() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 73 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxDescription = @__ctrl;
            
            #line default
            #line hidden
            
            #line 73 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 73 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxDescription";
            
            #line default
            #line hidden
            
            #line 73 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 73 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 73 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 5;
            
            #line default
            #line hidden
            
            #line 73 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderTable() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            #line 88 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            this.@PlaceHolderTable = @__ctrl;
            
            #line default
            #line hidden
            
            #line 88 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "PlaceHolderTable";
            
            #line default
            #line hidden
            
            #line 88 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Literal @__BuildControlLiteralValidationNewSource() {
            System.Web.UI.WebControls.Literal @__ctrl;
            #line 118 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.Literal();
            this.@LiteralValidationNewSource = @__ctrl;
            
            #line default
            #line hidden
            
            #line 118 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "LiteralValidationNewSource";
            
            #line default
            #line hidden
            
            #line 118 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxNewSourceName() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 123 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxNewSourceName = @__ctrl;
            
            #line default
            #line hidden
            
            #line 123 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 123 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxNewSourceName";
            
            #line default
            #line hidden
            
            #line 123 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 123 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxSources() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            #line 129 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.@ListBoxSources = @__ctrl;
            
            #line default
            #line hidden
            
            #line 129 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 129 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ListBoxSources";
            
            #line default
            #line hidden
            
            #line 129 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 1;
            
            #line default
            #line hidden
            
            #line 129 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            
            #line default
            #line hidden
            
            #line 129 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 129 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("size", "7");
            
            #line default
            #line hidden
            
            #line 129 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonNew() {
            usercontrols_button_ascx @__ctrl;
            #line 140 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonNew = @__ctrl;

            #line default
            #line hidden
            
            #line 140 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 140 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ButtonNew";
            
            #line default
            #line hidden
            
            #line 140 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 80;
            
            #line default
            #line hidden
            
            #line 140 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 140 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Neu";
            
            #line default
            #line hidden
            
            #line 140 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Click += new System.EventHandler(this.ButtonNewSourceClicked);
            
            #line default
            #line hidden
            
            #line 140 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxAllowedMMIs() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 156 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxAllowedMMIs = @__ctrl;
            
            #line default
            #line hidden
            
            #line 156 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 156 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxAllowedMMIs";
            
            #line default
            #line hidden
            
            #line 156 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 156 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 156 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 5;
            
            #line default
            #line hidden
            
            #line 156 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxForbiddenMMIs() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 164 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxForbiddenMMIs = @__ctrl;
            
            #line default
            #line hidden
            
            #line 164 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 164 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxForbiddenMMIs";
            
            #line default
            #line hidden
            
            #line 164 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 164 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 164 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 5;
            
            #line default
            #line hidden
            
            #line 164 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonOff() {
            usercontrols_button_ascx @__ctrl;
            #line 177 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonOff = @__ctrl;

            #line default
            #line hidden
            
            #line 177 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 177 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ButtonOff";
            
            #line default
            #line hidden
            
            #line 177 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Symbol = "cancel";
            
            #line default
            #line hidden
            
            #line 177 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Color = "red";
            
            #line default
            #line hidden
            
            #line 177 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPrg_Off() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 181 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Prg_Off = @__ctrl;
            
            #line default
            #line hidden
            
            #line 181 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 181 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Prg_Off";
            
            #line default
            #line hidden
            
            #line 181 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 181 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 181 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 181 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton1() {
            usercontrols_button_ascx @__ctrl;
            #line 189 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button1 = @__ctrl;

            #line default
            #line hidden
            
            #line 189 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 189 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button1";
            
            #line default
            #line hidden
            
            #line 189 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearOff();";
            
            #line default
            #line hidden
            
            #line 189 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 189 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 189 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 189 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPressed_Off() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 193 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Pressed_Off = @__ctrl;
            
            #line default
            #line hidden
            
            #line 193 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 193 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Pressed_Off";
            
            #line default
            #line hidden
            
            #line 193 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 193 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 193 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 193 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton2() {
            usercontrols_button_ascx @__ctrl;
            #line 201 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button2 = @__ctrl;

            #line default
            #line hidden
            
            #line 201 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 201 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button2";
            
            #line default
            #line hidden
            
            #line 201 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearPressedOff();";
            
            #line default
            #line hidden
            
            #line 201 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 201 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 201 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 201 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonOn() {
            usercontrols_button_ascx @__ctrl;
            #line 206 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonOn = @__ctrl;

            #line default
            #line hidden
            
            #line 206 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 206 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ButtonOn";
            
            #line default
            #line hidden
            
            #line 206 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Symbol = "apply";
            
            #line default
            #line hidden
            
            #line 206 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Color = "green";
            
            #line default
            #line hidden
            
            #line 206 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPrg_On() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 210 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Prg_On = @__ctrl;
            
            #line default
            #line hidden
            
            #line 210 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 210 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Prg_On";
            
            #line default
            #line hidden
            
            #line 210 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 210 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 210 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 210 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton4() {
            usercontrols_button_ascx @__ctrl;
            #line 219 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button4 = @__ctrl;

            #line default
            #line hidden
            
            #line 219 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 219 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button4";
            
            #line default
            #line hidden
            
            #line 219 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clear();";
            
            #line default
            #line hidden
            
            #line 219 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 219 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 219 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 219 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPressed_On() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 223 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Pressed_On = @__ctrl;
            
            #line default
            #line hidden
            
            #line 223 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 223 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Pressed_On";
            
            #line default
            #line hidden
            
            #line 223 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 223 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 223 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 223 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton5() {
            usercontrols_button_ascx @__ctrl;
            #line 231 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button5 = @__ctrl;

            #line default
            #line hidden
            
            #line 231 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 231 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button5";
            
            #line default
            #line hidden
            
            #line 231 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearPressed();";
            
            #line default
            #line hidden
            
            #line 231 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 231 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 231 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 231 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxDisableOn() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            #line 235 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.@CheckBoxDisableOn = @__ctrl;

            #line default
            #line hidden
            
            #line 235 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 235 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "CheckBoxDisableOn";
            
            #line default
            #line hidden
            
            #line 235 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Aktion auf diesem Panel nicht ausführen";
            
            #line default
            #line hidden
            
            #line 235 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonVolumeDown() {
            usercontrols_button_ascx @__ctrl;
            #line 243 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonVolumeDown = @__ctrl;

            #line default
            #line hidden
            
            #line 243 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 243 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ButtonVolumeDown";
            
            #line default
            #line hidden
            
            #line 243 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Symbol = "volume_down";
            
            #line default
            #line hidden
            
            #line 243 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonVolumeUp() {
            usercontrols_button_ascx @__ctrl;
            #line 247 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonVolumeUp = @__ctrl;

            #line default
            #line hidden
            
            #line 247 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 247 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ButtonVolumeUp";
            
            #line default
            #line hidden
            
            #line 247 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Symbol = "volume_up";
            
            #line default
            #line hidden
            
            #line 247 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPrg_VolDn() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 250 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Prg_VolDn = @__ctrl;
            
            #line default
            #line hidden
            
            #line 250 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 250 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Prg_VolDn";
            
            #line default
            #line hidden
            
            #line 250 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 250 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 250 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 250 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton6() {
            usercontrols_button_ascx @__ctrl;
            #line 258 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button6 = @__ctrl;

            #line default
            #line hidden
            
            #line 258 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 258 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button6";
            
            #line default
            #line hidden
            
            #line 258 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearVolDn();";
            
            #line default
            #line hidden
            
            #line 258 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 258 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 258 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 258 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPrg_VolUp() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 262 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Prg_VolUp = @__ctrl;
            
            #line default
            #line hidden
            
            #line 262 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 262 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Prg_VolUp";
            
            #line default
            #line hidden
            
            #line 262 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 262 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 262 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 262 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton7() {
            usercontrols_button_ascx @__ctrl;
            #line 270 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button7 = @__ctrl;

            #line default
            #line hidden
            
            #line 270 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 270 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button7";
            
            #line default
            #line hidden
            
            #line 270 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearVolUp();";
            
            #line default
            #line hidden
            
            #line 270 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 270 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 270 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 270 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxDisableVolume() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            #line 274 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.@CheckBoxDisableVolume = @__ctrl;

            #line default
            #line hidden
            
            #line 274 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 274 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "CheckBoxDisableVolume";
            
            #line default
            #line hidden
            
            #line 274 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Aktion auf diesem Panel nicht ausführen";
            
            #line default
            #line hidden
            
            #line 274 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonMute() {
            usercontrols_button_ascx @__ctrl;
            #line 282 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonMute = @__ctrl;

            #line default
            #line hidden
            
            #line 282 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 282 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ButtonMute";
            
            #line default
            #line hidden
            
            #line 282 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Symbol = "mute";
            
            #line default
            #line hidden
            
            #line 282 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPrg_Mute() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 286 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Prg_Mute = @__ctrl;
            
            #line default
            #line hidden
            
            #line 286 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 286 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Prg_Mute";
            
            #line default
            #line hidden
            
            #line 286 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 286 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 286 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 286 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton8() {
            usercontrols_button_ascx @__ctrl;
            #line 294 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button8 = @__ctrl;

            #line default
            #line hidden
            
            #line 294 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 294 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button8";
            
            #line default
            #line hidden
            
            #line 294 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearMute();";
            
            #line default
            #line hidden
            
            #line 294 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 294 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 294 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 294 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPressed_Mute() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 298 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Pressed_Mute = @__ctrl;
            
            #line default
            #line hidden
            
            #line 298 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 298 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Pressed_Mute";
            
            #line default
            #line hidden
            
            #line 298 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 298 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 298 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 298 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton9() {
            usercontrols_button_ascx @__ctrl;
            #line 306 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button9 = @__ctrl;

            #line default
            #line hidden
            
            #line 306 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 306 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button9";
            
            #line default
            #line hidden
            
            #line 306 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearPressedMute();";
            
            #line default
            #line hidden
            
            #line 306 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 306 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 306 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 306 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxDisableMute() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            #line 310 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.@CheckBoxDisableMute = @__ctrl;

            #line default
            #line hidden
            
            #line 310 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 310 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "CheckBoxDisableMute";
            
            #line default
            #line hidden
            
            #line 310 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Aktion auf diesem Panel nicht ausführen";
            
            #line default
            #line hidden
            
            #line 310 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonDefault() {
            usercontrols_button_ascx @__ctrl;
            #line 318 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonDefault = @__ctrl;

            #line default
            #line hidden
            
            #line 318 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 318 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ButtonDefault";
            
            #line default
            #line hidden
            
            #line 318 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Symbol = "color_swatch";
            
            #line default
            #line hidden
            
            #line 318 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPrg_Default() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 322 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Prg_Default = @__ctrl;
            
            #line default
            #line hidden
            
            #line 322 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 322 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Prg_Default";
            
            #line default
            #line hidden
            
            #line 322 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 322 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 322 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 322 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton10() {
            usercontrols_button_ascx @__ctrl;
            #line 330 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button10 = @__ctrl;

            #line default
            #line hidden
            
            #line 330 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 330 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button10";
            
            #line default
            #line hidden
            
            #line 330 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearDefault();";
            
            #line default
            #line hidden
            
            #line 330 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 330 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 330 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 330 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxDisableDefault() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            #line 334 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.@CheckBoxDisableDefault = @__ctrl;

            #line default
            #line hidden
            
            #line 334 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 334 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "CheckBoxDisableDefault";
            
            #line default
            #line hidden
            
            #line 334 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Aktion auf diesem Panel nicht ausführen";
            
            #line default
            #line hidden
            
            #line 334 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonF1() {
            usercontrols_button_ascx @__ctrl;
            #line 344 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonF1 = @__ctrl;

            #line default
            #line hidden
            
            #line 344 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 344 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ButtonF1";
            
            #line default
            #line hidden
            
            #line 344 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "F1";
            
            #line default
            #line hidden
            
            #line 344 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextSize = "30";
            
            #line default
            #line hidden
            
            #line 344 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxTxtF1() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 348 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxTxtF1 = @__ctrl;

            #line default
            #line hidden
            
            #line 348 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 348 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxTxtF1";
            
            #line default
            #line hidden
            
            #line 348 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 348 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxColorF1() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 352 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxColorF1 = @__ctrl;

            #line default
            #line hidden
            
            #line 352 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 352 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxColorF1";
            
            #line default
            #line hidden
            
            #line 352 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(80D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 352 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("maxlength", "7");
            
            #line default
            #line hidden
            
            #line 352 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ToolTip = "Z.B. 255,255,255";
            
            #line default
            #line hidden
            
            #line 352 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxTextSizeF1() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 356 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxTextSizeF1 = @__ctrl;

            #line default
            #line hidden
            
            #line 356 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 356 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxTextSizeF1";
            
            #line default
            #line hidden
            
            #line 356 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 356 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPrg_F1() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 360 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Prg_F1 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 360 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 360 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Prg_F1";
            
            #line default
            #line hidden
            
            #line 360 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 360 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 360 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 360 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton11() {
            usercontrols_button_ascx @__ctrl;
            #line 368 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button11 = @__ctrl;

            #line default
            #line hidden
            
            #line 368 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 368 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button11";
            
            #line default
            #line hidden
            
            #line 368 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearF1();";
            
            #line default
            #line hidden
            
            #line 368 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 368 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 368 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 368 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPressed_F1() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 372 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Pressed_F1 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 372 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 372 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Pressed_F1";
            
            #line default
            #line hidden
            
            #line 372 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 372 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 372 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 372 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton12() {
            usercontrols_button_ascx @__ctrl;
            #line 380 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button12 = @__ctrl;

            #line default
            #line hidden
            
            #line 380 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 380 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button12";
            
            #line default
            #line hidden
            
            #line 380 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearPressedF1();";
            
            #line default
            #line hidden
            
            #line 380 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 380 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 380 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 380 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxPanelF1() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            #line 386 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.@ListBoxPanelF1 = @__ctrl;

            #line default
            #line hidden
            
            #line 386 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 386 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ListBoxPanelF1";
            
            #line default
            #line hidden
            
            #line 386 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 1;
            
            #line default
            #line hidden
            
            #line 386 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            
            #line default
            #line hidden
            
            #line 386 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 386 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("size", "7");
            
            #line default
            #line hidden
            
            #line 386 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxPanelPdaF1() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            #line 392 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.@ListBoxPanelPdaF1 = @__ctrl;

            #line default
            #line hidden
            
            #line 392 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 392 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ListBoxPanelPdaF1";
            
            #line default
            #line hidden
            
            #line 392 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 1;
            
            #line default
            #line hidden
            
            #line 392 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            
            #line default
            #line hidden
            
            #line 392 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 392 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("size", "7");
            
            #line default
            #line hidden
            
            #line 392 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPanelF1_P1() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 398 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxPanelF1_P1 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 398 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 398 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxPanelF1_P1";
            
            #line default
            #line hidden
            
            #line 398 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 398 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPanelF1_P2() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 402 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxPanelF1_P2 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 402 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 402 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxPanelF1_P2";
            
            #line default
            #line hidden
            
            #line 402 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 402 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPanelF1_P3() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 406 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxPanelF1_P3 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 406 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 406 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxPanelF1_P3";
            
            #line default
            #line hidden
            
            #line 406 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 406 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxDisableF1() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            #line 412 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.@CheckBoxDisableF1 = @__ctrl;

            #line default
            #line hidden
            
            #line 412 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 412 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "CheckBoxDisableF1";
            
            #line default
            #line hidden
            
            #line 412 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Aktion auf diesem Panel nicht ausführen";
            
            #line default
            #line hidden
            
            #line 412 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonF2() {
            usercontrols_button_ascx @__ctrl;
            #line 420 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonF2 = @__ctrl;

            #line default
            #line hidden
            
            #line 420 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 420 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ButtonF2";
            
            #line default
            #line hidden
            
            #line 420 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "F2";
            
            #line default
            #line hidden
            
            #line 420 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextSize = "30";
            
            #line default
            #line hidden
            
            #line 420 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxTxtF2() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 424 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxTxtF2 = @__ctrl;

            #line default
            #line hidden
            
            #line 424 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 424 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxTxtF2";
            
            #line default
            #line hidden
            
            #line 424 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 424 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxColorF2() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 428 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxColorF2 = @__ctrl;

            #line default
            #line hidden
            
            #line 428 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 428 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxColorF2";
            
            #line default
            #line hidden
            
            #line 428 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(80D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 428 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("maxlength", "7");
            
            #line default
            #line hidden
            
            #line 428 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ToolTip = "Z.B. 255,255,255";
            
            #line default
            #line hidden
            
            #line 428 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxTextSizeF2() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 432 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxTextSizeF2 = @__ctrl;

            #line default
            #line hidden
            
            #line 432 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 432 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxTextSizeF2";
            
            #line default
            #line hidden
            
            #line 432 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 432 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPrg_F2() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 436 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Prg_F2 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 436 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 436 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Prg_F2";
            
            #line default
            #line hidden
            
            #line 436 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 436 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 436 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 436 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton13() {
            usercontrols_button_ascx @__ctrl;
            #line 444 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button13 = @__ctrl;

            #line default
            #line hidden
            
            #line 444 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 444 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button13";
            
            #line default
            #line hidden
            
            #line 444 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearF2();";
            
            #line default
            #line hidden
            
            #line 444 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 444 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 444 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 444 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPressed_F2() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 448 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Pressed_F2 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 448 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 448 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Pressed_F2";
            
            #line default
            #line hidden
            
            #line 448 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 448 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 448 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 448 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton14() {
            usercontrols_button_ascx @__ctrl;
            #line 456 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button14 = @__ctrl;

            #line default
            #line hidden
            
            #line 456 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 456 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button14";
            
            #line default
            #line hidden
            
            #line 456 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearPressedF2();";
            
            #line default
            #line hidden
            
            #line 456 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 456 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 456 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 456 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxPanelF2() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            #line 462 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.@ListBoxPanelF2 = @__ctrl;

            #line default
            #line hidden
            
            #line 462 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 462 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ListBoxPanelF2";
            
            #line default
            #line hidden
            
            #line 462 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 1;
            
            #line default
            #line hidden
            
            #line 462 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            
            #line default
            #line hidden
            
            #line 462 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 462 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("size", "7");
            
            #line default
            #line hidden
            
            #line 462 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxPanelPdaF2() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            #line 468 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.@ListBoxPanelPdaF2 = @__ctrl;

            #line default
            #line hidden
            
            #line 468 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 468 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ListBoxPanelPdaF2";
            
            #line default
            #line hidden
            
            #line 468 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 1;
            
            #line default
            #line hidden
            
            #line 468 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            
            #line default
            #line hidden
            
            #line 468 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 468 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("size", "7");
            
            #line default
            #line hidden
            
            #line 468 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPanelF2_P1() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 474 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxPanelF2_P1 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 474 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 474 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxPanelF2_P1";
            
            #line default
            #line hidden
            
            #line 474 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 474 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPanelF2_P2() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 478 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxPanelF2_P2 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 478 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 478 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxPanelF2_P2";
            
            #line default
            #line hidden
            
            #line 478 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 478 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPanelF2_P3() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 482 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxPanelF2_P3 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 482 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 482 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxPanelF2_P3";
            
            #line default
            #line hidden
            
            #line 482 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 482 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxDisableF2() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            #line 488 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.@CheckBoxDisableF2 = @__ctrl;

            #line default
            #line hidden
            
            #line 488 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 488 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "CheckBoxDisableF2";
            
            #line default
            #line hidden
            
            #line 488 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Aktion auf diesem Panel nicht ausführen";
            
            #line default
            #line hidden
            
            #line 488 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonF3() {
            usercontrols_button_ascx @__ctrl;
            #line 496 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonF3 = @__ctrl;

            #line default
            #line hidden
            
            #line 496 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 496 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ButtonF3";
            
            #line default
            #line hidden
            
            #line 496 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "F3";
            
            #line default
            #line hidden
            
            #line 496 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextSize = "30";
            
            #line default
            #line hidden
            
            #line 496 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxTxtF3() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 500 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxTxtF3 = @__ctrl;

            #line default
            #line hidden
            
            #line 500 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 500 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxTxtF3";
            
            #line default
            #line hidden
            
            #line 500 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 500 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxColorF3() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 504 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxColorF3 = @__ctrl;

            #line default
            #line hidden
            
            #line 504 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 504 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxColorF3";
            
            #line default
            #line hidden
            
            #line 504 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(80D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 504 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("maxlength", "7");
            
            #line default
            #line hidden
            
            #line 504 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ToolTip = "Z.B. 255,255,255";
            
            #line default
            #line hidden
            
            #line 504 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxTextSizeF3() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 508 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxTextSizeF3 = @__ctrl;

            #line default
            #line hidden
            
            #line 508 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 508 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxTextSizeF3";
            
            #line default
            #line hidden
            
            #line 508 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 508 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPrg_F3() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 512 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Prg_F3 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 512 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 512 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Prg_F3";
            
            #line default
            #line hidden
            
            #line 512 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 512 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 512 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 512 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton16() {
            usercontrols_button_ascx @__ctrl;
            #line 520 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button16 = @__ctrl;

            #line default
            #line hidden
            
            #line 520 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 520 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button16";
            
            #line default
            #line hidden
            
            #line 520 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearF3();";
            
            #line default
            #line hidden
            
            #line 520 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 520 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 520 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 520 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPressed_F3() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 524 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Pressed_F3 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 524 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 524 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Pressed_F3";
            
            #line default
            #line hidden
            
            #line 524 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 524 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 524 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 524 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton17() {
            usercontrols_button_ascx @__ctrl;
            #line 532 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button17 = @__ctrl;

            #line default
            #line hidden
            
            #line 532 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 532 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button17";
            
            #line default
            #line hidden
            
            #line 532 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearPressedF3();";
            
            #line default
            #line hidden
            
            #line 532 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 532 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 532 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 532 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxPanelF3() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            #line 538 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.@ListBoxPanelF3 = @__ctrl;

            #line default
            #line hidden
            
            #line 538 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 538 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ListBoxPanelF3";
            
            #line default
            #line hidden
            
            #line 538 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 1;
            
            #line default
            #line hidden
            
            #line 538 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            
            #line default
            #line hidden
            
            #line 538 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 538 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("size", "7");
            
            #line default
            #line hidden
            
            #line 538 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxPanelPdaF3() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            #line 544 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.@ListBoxPanelPdaF3 = @__ctrl;

            #line default
            #line hidden
            
            #line 544 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 544 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ListBoxPanelPdaF3";
            
            #line default
            #line hidden
            
            #line 544 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 1;
            
            #line default
            #line hidden
            
            #line 544 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            
            #line default
            #line hidden
            
            #line 544 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 544 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("size", "7");
            
            #line default
            #line hidden
            
            #line 544 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPanelF3_P1() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 550 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxPanelF3_P1 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 550 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 550 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxPanelF3_P1";
            
            #line default
            #line hidden
            
            #line 550 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 550 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPanelF3_P2() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 554 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxPanelF3_P2 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 554 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 554 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxPanelF3_P2";
            
            #line default
            #line hidden
            
            #line 554 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 554 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPanelF3_P3() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 558 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxPanelF3_P3 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 558 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 558 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxPanelF3_P3";
            
            #line default
            #line hidden
            
            #line 558 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 558 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxDisableF3() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            #line 564 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.@CheckBoxDisableF3 = @__ctrl;

            #line default
            #line hidden
            
            #line 564 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 564 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "CheckBoxDisableF3";
            
            #line default
            #line hidden
            
            #line 564 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Aktion auf diesem Panel nicht ausführen";
            
            #line default
            #line hidden
            
            #line 564 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonF4() {
            usercontrols_button_ascx @__ctrl;
            #line 572 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonF4 = @__ctrl;

            #line default
            #line hidden
            
            #line 572 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 572 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ButtonF4";
            
            #line default
            #line hidden
            
            #line 572 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "F4";
            
            #line default
            #line hidden
            
            #line 572 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextSize = "30";
            
            #line default
            #line hidden
            
            #line 572 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxTxtF4() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 576 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxTxtF4 = @__ctrl;

            #line default
            #line hidden
            
            #line 576 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 576 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxTxtF4";
            
            #line default
            #line hidden
            
            #line 576 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 576 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxColorF4() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 580 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxColorF4 = @__ctrl;

            #line default
            #line hidden
            
            #line 580 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 580 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxColorF4";
            
            #line default
            #line hidden
            
            #line 580 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(80D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 580 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("maxlength", "7");
            
            #line default
            #line hidden
            
            #line 580 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ToolTip = "Z.B. 255,255,255";
            
            #line default
            #line hidden
            
            #line 580 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxTextSizeF4() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 584 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxTextSizeF4 = @__ctrl;

            #line default
            #line hidden
            
            #line 584 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 584 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxTextSizeF4";
            
            #line default
            #line hidden
            
            #line 584 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 584 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPrg_F4() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 588 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Prg_F4 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 588 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 588 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Prg_F4";
            
            #line default
            #line hidden
            
            #line 588 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 588 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 588 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 588 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton19() {
            usercontrols_button_ascx @__ctrl;
            #line 596 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button19 = @__ctrl;

            #line default
            #line hidden
            
            #line 596 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 596 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button19";
            
            #line default
            #line hidden
            
            #line 596 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearF4();";
            
            #line default
            #line hidden
            
            #line 596 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 596 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 596 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 596 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlPressed_F4() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 600 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@Pressed_F4 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 600 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 600 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Pressed_F4";
            
            #line default
            #line hidden
            
            #line 600 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            
            #line default
            #line hidden
            
            #line 600 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(400D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 600 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 3;
            
            #line default
            #line hidden
            
            #line 600 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButton20() {
            usercontrols_button_ascx @__ctrl;
            #line 608 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@Button20 = @__ctrl;

            #line default
            #line hidden
            
            #line 608 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 608 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Button20";
            
            #line default
            #line hidden
            
            #line 608 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return clearPressedF4();";
            
            #line default
            #line hidden
            
            #line 608 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 100;
            
            #line default
            #line hidden
            
            #line 608 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 608 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Löschen";
            
            #line default
            #line hidden
            
            #line 608 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxPanelF4() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            #line 614 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.@ListBoxPanelF4 = @__ctrl;

            #line default
            #line hidden
            
            #line 614 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 614 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ListBoxPanelF4";
            
            #line default
            #line hidden
            
            #line 614 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 1;
            
            #line default
            #line hidden
            
            #line 614 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            
            #line default
            #line hidden
            
            #line 614 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 614 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("size", "7");
            
            #line default
            #line hidden
            
            #line 614 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxPanelPdaF4() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            #line 620 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            this.@ListBoxPanelPdaF4 = @__ctrl;

            #line default
            #line hidden
            
            #line 620 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 620 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ListBoxPanelPdaF4";
            
            #line default
            #line hidden
            
            #line 620 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Rows = 1;
            
            #line default
            #line hidden
            
            #line 620 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            
            #line default
            #line hidden
            
            #line 620 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 620 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("size", "7");
            
            #line default
            #line hidden
            
            #line 620 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPanelF4_P1() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 626 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxPanelF4_P1 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 626 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 626 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxPanelF4_P1";
            
            #line default
            #line hidden
            
            #line 626 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 626 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPanelF4_P2() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 630 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxPanelF4_P2 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 630 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 630 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxPanelF4_P2";
            
            #line default
            #line hidden
            
            #line 630 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 630 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxPanelF4_P3() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            #line 634 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxPanelF4_P3 = @__ctrl;
            
            #line default
            #line hidden
            
            #line 634 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 634 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "TextBoxPanelF4_P3";
            
            #line default
            #line hidden
            
            #line 634 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            
            #line 634 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.CheckBox @__BuildControlCheckBoxDisableF4() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            #line 640 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.CheckBox();
            this.@CheckBoxDisableF4 = @__ctrl;

            #line default
            #line hidden
            
            #line 640 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.ApplyStyleSheetSkin(((System.Web.UI.Page)(this)));

            #line default
            #line hidden
            
            #line 640 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "CheckBoxDisableF4";
            
            #line default
            #line hidden
            
            #line 640 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Aktion auf diesem Panel nicht ausführen";
            
            #line default
            #line hidden
            
            #line 640 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableCell @__BuildControlTD1() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            #line 681 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell(@"TD");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"Validierung"));
            
            #line 681 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Literal @__BuildControlLiteralValidation() {
            System.Web.UI.WebControls.Literal @__ctrl;
            #line 682 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.WebControls.Literal();
            this.@LiteralValidation = @__ctrl;
            
            #line default
            #line hidden
            
            #line 682 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "LiteralValidation";
            
            #line default
            #line hidden
            
            #line 682 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableCell @__BuildControlTD2() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            #line 691 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell(@"TD");
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
                "));
            
            #line 682 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            System.Web.UI.WebControls.Literal @__ctrl1 = this.@__BuildControlLiteralValidation();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
            "));
            
            #line 691 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlUNKNOWN(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            #line 680 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1 = this.@__BuildControlTD1();
            
            #line default
            #line hidden
            @__ctrl.Add(@__ctrl1);
            
            #line 690 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2 = this.@__BuildControlTD2();
            
            #line default
            #line hidden
            @__ctrl.Add(@__ctrl2);
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableRow @__BuildControltr_validation() {
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            #line 698 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableRow();
            this.@tr_validation = @__ctrl;
            
            #line default
            #line hidden
            
            #line 698 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "tr_validation";
            
            #line default
            #line hidden
            
            #line 698 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "cellContent");
            
            #line default
            #line hidden
            
            #line 679 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            this.@__BuildControlUNKNOWN(@__ctrl.Cells);
            
            #line default
            #line hidden
            
            #line 698 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonDelete() {
            usercontrols_button_ascx @__ctrl;
            #line 702 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonDelete = @__ctrl;

            #line default
            #line hidden
            
            #line 702 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 702 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ButtonDelete";
            
            #line default
            #line hidden
            
            #line 702 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Panel löschen";

            #line default
            #line hidden
            
            #line 702 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 105;
            
            #line default
            #line hidden
            
            #line 702 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 702 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Color = "red";
            
            #line default
            #line hidden
            
            #line 702 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.OnClientClick = "return confirm(\'Wollen Sie diesen Eintrag wirklich löschen?\');";
            
            #line default
            #line hidden
            
            #line 702 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Click += new System.EventHandler(this.ButtonDeleteMediaDistributionClicked);
            
            #line default
            #line hidden
            
            #line 702 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonBack() {
            usercontrols_button_ascx @__ctrl;
            #line 706 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonBack = @__ctrl;

            #line default
            #line hidden
            
            #line 706 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 706 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ButtonBack";
            
            #line default
            #line hidden
            
            #line 706 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Zurück";
            
            #line default
            #line hidden
            
            #line 706 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 105;
            
            #line default
            #line hidden
            
            #line 706 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 706 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Click += new System.EventHandler(this.ButtonBackClicked);
            
            #line default
            #line hidden
            
            #line 706 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControlButtonSave() {
            usercontrols_button_ascx @__ctrl;
            #line 709 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonSave = @__ctrl;

            #line default
            #line hidden
            
            #line 709 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            #line default
            #line hidden
            
            #line 709 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "ButtonSave";
            
            #line default
            #line hidden
            
            #line 709 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = "Speichern";

            #line default
            #line hidden
            
            #line 709 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Color = "green";
            
            #line default
            #line hidden
            
            #line 709 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Width = 105;
            
            #line default
            #line hidden
            
            #line 709 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 709 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__ctrl.Click += new System.EventHandler(this.ButtonSaveClicked);
            
            #line default
            #line hidden
            
            #line 709 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlcontent() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(@"div");
            this.@content = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "content";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxConsumer());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxDescription());
            @__parser.AddParsedSubObject(base.CreateResourceBasedLiteralControl(793, 752, true));
            @__parser.AddParsedSubObject(this.@__BuildControlPlaceHolderTable());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlLiteralValidationNewSource());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxNewSourceName());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlListBoxSources());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButtonNew());
            @__parser.AddParsedSubObject(base.CreateResourceBasedLiteralControl(1545, 378, true));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxAllowedMMIs());
            @__parser.AddParsedSubObject(base.CreateResourceBasedLiteralControl(1923, 283, true));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxForbiddenMMIs());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButtonOff());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPrg_Off());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton1());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPressed_Off());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton2());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButtonOn());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPrg_On());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton4());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPressed_On());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton5());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlCheckBoxDisableOn());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButtonVolumeDown());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButtonVolumeUp());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPrg_VolDn());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton6());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPrg_VolUp());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton7());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlCheckBoxDisableVolume());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButtonMute());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPrg_Mute());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton8());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPressed_Mute());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton9());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlCheckBoxDisableMute());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButtonDefault());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPrg_Default());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton10());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlCheckBoxDisableDefault());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButtonF1());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxTxtF1());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxColorF1());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxTextSizeF1());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPrg_F1());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton11());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPressed_F1());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton12());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlListBoxPanelF1());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlListBoxPanelPdaF1());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxPanelF1_P1());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxPanelF1_P2());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxPanelF1_P3());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlCheckBoxDisableF1());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButtonF2());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxTxtF2());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxColorF2());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxTextSizeF2());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPrg_F2());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton13());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPressed_F2());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton14());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlListBoxPanelF2());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlListBoxPanelPdaF2());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxPanelF2_P1());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxPanelF2_P2());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxPanelF2_P3());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlCheckBoxDisableF2());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButtonF3());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxTxtF3());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxColorF3());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxTextSizeF3());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPrg_F3());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton16());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPressed_F3());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton17());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlListBoxPanelF3());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlListBoxPanelPdaF3());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxPanelF3_P1());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxPanelF3_P2());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxPanelF3_P3());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlCheckBoxDisableF3());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButtonF4());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxTxtF4());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxColorF4());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxTextSizeF4());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPrg_F4());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton19());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlPressed_F4());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButton20());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlListBoxPanelF4());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlListBoxPanelPdaF4());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxPanelF4_P1());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxPanelF4_P2());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlTextBoxPanelF4_P3());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlCheckBoxDisableF4());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControltr_validation());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButtonDelete());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButtonBack());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            @__parser.AddParsedSubObject(this.@__BuildControlButtonSave());
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));
            return @__ctrl;
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(ASP.panels_computer_video_editconfig_aspx @__ctrl) {
            this.InitializeCulture();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));

            
            #line 13 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            System.Web.UI.HtmlControls.HtmlHead @__ctrl1 = this.@__BuildControlHead();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(""));

            
            #line 26 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            System.Web.UI.HtmlControls.HtmlForm @__ctrl2 = this.@__BuildControlDaten();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl2);

            
            #line 26 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
</body>
"));

            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            
            #line 26 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
"));

            
            #line default
            #line hidden
            
            #line 59 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            System.Web.UI.WebControls.HiddenField @__ctrl1 = this.@__BuildControlBackAds();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"

"));

            
            #line 63 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.@__BuildControltitle();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"

"));

            
            #line default
            #line hidden
            
            #line 737 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3 = this.@__BuildControlcontent();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"

"));

            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel @__BuildControlUpdatePanel() {
            System.Web.UI.UpdatePanel @__ctrl;
            #line 160 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.UpdatePanel();
            this.@UpdatePanel = @__ctrl;
            
            #line default
            #line hidden
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));

            
            #line 160 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "UpdatePanel";
            
            #line default
            #line hidden
            
            #line 160 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlForm @__BuildControlDaten() {
            System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            #line 25 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl = new System.Web.UI.HtmlControls.HtmlForm();
            this.@Daten = @__ctrl;
            
            #line default
            #line hidden
            
            #line 25 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            @__ctrl.ID = "Daten";
            
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));

            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
"));

            
            #line 158 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            System.Web.UI.ScriptManager @__ctrl1 = this.@__BuildControlMainScriptManager();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
"));

            
            #line 159 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            System.Web.UI.UpdatePanel @__ctrl2 = this.@__BuildControlUpdatePanel();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(@"
"));
            
            #line 159 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
            
            return @__ctrl;
            
            #line default
            #line hidden
        }
        
        #line 1 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
        
        private static bool @__initialized;
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(ASP.panels_computer_video_editconfig_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(panels_computer_video_editconfig_aspx.@__fileDependencies);
            this.Request.ValidateInput();
        }
        
        #line default
        #line hidden
        
        #line default
        #line hidden

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return -66283033;
        }
        
        #line 5 "C:\TV-Lift\webpanel\panels_computer_video_editconfig.aspx"
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}


#pragma warning restore 1591
