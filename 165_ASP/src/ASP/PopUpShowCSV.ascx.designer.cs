namespace ASP
{
    /// <summary>
    /// panels_computer_assistants_statistics_popupshowcsv_ascx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Compilation.ControlBuilder", "17.0.0.0")]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    public class panels_computer_assistants_statistics_popupshowcsv_ascx : global::Panels_Computer_Assistants_Statistics_PopUpShowCSV {
        private static bool @__initialized;
        
        private static object @__stringResource;
        
        private System.Web.UI.WebControls.Panel __BuildControlContentBlocker() {
            System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Panel() ;
            
            @__ctrl.ApplyStyleSheetSkin(Page);
            
            #line 3 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.ID = "ContentBlocker";
            
            #line default
            #line hidden
            
            #line 3 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.Visible = false;
            
            #line default
            #line hidden
            
            #line 3 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.CssClass = "contentBlockerStatistic";
            
            #line default
            #line hidden
            ContentBlocker = @__ctrl  ;
            return @__ctrl;
        }
        
        private System.Web.UI.WebControls.HiddenField __BuildControlHiddenPath() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField() ;
            
            
            #line 4 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.ID = "HiddenPath";
            
            #line default
            #line hidden
            HiddenPath = @__ctrl  ;
            return @__ctrl;
        }
        
        private System.Web.UI.WebControls.HiddenField __BuildControlHiddenCSV() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField() ;
            
            
            #line 5 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.ID = "HiddenCSV";
            
            #line default
            #line hidden
            HiddenCSV = @__ctrl  ;
            return @__ctrl;
        }
        
        private System.Web.UI.WebControls.Label __BuildControlPopUpTitle() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label() ;
            
            @__ctrl.ApplyStyleSheetSkin(Page);
            
            #line 12 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.ID = "PopUpTitle";
            
            #line default
            #line hidden
            PopUpTitle = @__ctrl  ;
            return @__ctrl;
        }
        
        private System.Web.UI.WebControls.Image __BuildControlImage() {
            System.Web.UI.WebControls.Image @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Image() ;
            
            @__ctrl.ApplyStyleSheetSkin(Page);
            
            #line 23 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.ID = "Image";
            
            #line default
            #line hidden
            Image = @__ctrl  ;
            return @__ctrl;
        }
        
        private System.Web.UI.WebControls.Panel __BuildControlImagePanel() {
            System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Panel() ;
            
            @__ctrl.ApplyStyleSheetSkin(Page);
            
            #line 18 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.ID = "ImagePanel";
            
            #line default
            #line hidden
            
            #line 18 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.CssClass = "popUpImageDiv";
            
            #line default
            #line hidden
            
            #line 18 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.Visible = false;
            
            #line default
            #line hidden
            
            System.Web.UI.WebControls.Image __ctrl1;
            __ctrl1 = __BuildControlImage();
            
            @__ctrl.Controls.Add(new global::System.Web.UI.LiteralControl("\r\n            "));
            @__ctrl.Controls.Add(__ctrl1);
            @__ctrl.Controls.Add(new global::System.Web.UI.LiteralControl("\r\n        "));
            ImagePanel = @__ctrl  ;
            return @__ctrl;
        }
        
        private System.Web.UI.WebControls.PlaceHolder __BuildControlPlaceHolderHeaders() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.PlaceHolder() ;
            
            
            #line 54 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.ID = "PlaceHolderHeaders";
            
            #line default
            #line hidden
            PlaceHolderHeaders = @__ctrl  ;
            return @__ctrl;
        }
        
        private System.Web.UI.WebControls.Panel __BuildControlTitlePanel() {
            System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Panel() ;
            
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(Page);
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onscroll", "SetScrollTopToLower();"
            
            #line default
            #line hidden
            );
            
            #line 49 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.ID = "TitlePanel";
            
            #line default
            #line hidden
            
            #line 49 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.ClientIDMode = global::System.Web.UI.ClientIDMode.Static;
            
            #line default
            #line hidden
            
            #line 49 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.CssClass = "TitleDiv";
            
            #line default
            #line hidden
            
            System.Web.UI.WebControls.PlaceHolder __ctrl1;
            __ctrl1 = __BuildControlPlaceHolderHeaders();
            
            @__ctrl.Controls.Add(new global::System.Web.UI.LiteralControl("\r\n                    "));
            @__ctrl.Controls.Add(__ctrl1);
            @__ctrl.Controls.Add(new global::System.Web.UI.LiteralControl("\r\n                "));
            TitlePanel = @__ctrl  ;
            return @__ctrl;
        }
        
        private System.Web.UI.WebControls.PlaceHolder __BuildControlCSVPlaceHolder() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.PlaceHolder() ;
            
            
            #line 57 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.ID = "CSVPlaceHolder";
            
            #line default
            #line hidden
            CSVPlaceHolder = @__ctrl  ;
            return @__ctrl;
        }
        
        private System.Web.UI.WebControls.Panel __BuildControlFilePanel() {
            System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Panel() ;
            
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(Page);
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onscroll", "SetScroll();"
            
            #line default
            #line hidden
            );
            
            #line 45 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.ID = "FilePanel";
            
            #line default
            #line hidden
            
            #line 45 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.CssClass = "PopUpShowCSVDIV";
            
            #line default
            #line hidden
            
            #line 45 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.ClientIDMode = global::System.Web.UI.ClientIDMode.Static;
            
            #line default
            #line hidden
            
            #line 45 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.Visible = true;
            
            #line default
            #line hidden
            
            System.Web.UI.WebControls.PlaceHolder __ctrl1;
            __ctrl1 = __BuildControlCSVPlaceHolder();
            
            @__ctrl.Controls.Add(new global::System.Web.UI.LiteralControl("\r\n                    "));
            @__ctrl.Controls.Add(__ctrl1);
            @__ctrl.Controls.Add(new global::System.Web.UI.LiteralControl("\r\n                    \r\n                "));
            FilePanel = @__ctrl  ;
            return @__ctrl;
        }
        
        private void __BuildControl__control3(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = __ctrl;
            global::System.Web.UI.WebControls.Panel __ctrl1;
            __ctrl1 = __BuildControlTitlePanel();
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n                "));
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n                "));
            global::System.Web.UI.WebControls.Panel __ctrl2;
            __ctrl2 = __BuildControlFilePanel();
            
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n            "));
        }
        
        private System.Web.UI.UpdatePanel __BuildControl__control2() {
            System.Web.UI.UpdatePanel @__ctrl;
            @__ctrl = new System.Web.UI.UpdatePanel() ;
            
            
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control3));
            return @__ctrl;
        }
        
        private System.Web.UI.WebControls.Label __BuildControlDescriptionLabel() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label() ;
            
            @__ctrl.ApplyStyleSheetSkin(Page);
            
            #line 74 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.ID = "DescriptionLabel";
            
            #line default
            #line hidden
            
            #line 74 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.CssClass = "PopUpDescriptionLabel";
            
            #line default
            #line hidden
            DescriptionLabel = @__ctrl  ;
            return @__ctrl;
        }
        
        private usercontrols_button_ascx __BuildControlCloseButton() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx() ;
            @__ctrl.InitializeAsUserControl(Page);
            
            #line 81 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.ID = "CloseButton";
            
            #line default
            #line hidden
            
            #line 81 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.Color = "Red";
            
            #line default
            #line hidden
            
            #line 81 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.Width = 105;
            
            #line default
            #line hidden
            
            #line 81 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.CausesValidation = false;
            
            #line default
            #line hidden
            
            #line 81 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CLOSE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 81 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CLOSE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 81 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.Click += new System.EventHandler(this.CloseButton_OnClick);
            
            #line default
            #line hidden
            CloseButton = @__ctrl  ;
            return @__ctrl;
        }
        
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControl__control4() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            
            
            
            #line 80 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "popup-Cancel"
            
            #line default
            #line hidden
            );
            
            global::System.Web.UI.IParserAccessor @__parser = @__ctrl;
            usercontrols_button_ascx __ctrl1;
            __ctrl1 = __BuildControlCloseButton();
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        
        private System.Web.UI.WebControls.Panel __BuildControlPopUpStatistic() {
            System.Web.UI.WebControls.Panel @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Panel() ;
            
            @__ctrl.ApplyStyleSheetSkin(Page);
            
            #line 6 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.ID = "PopUpStatistic";
            
            #line default
            #line hidden
            
            #line 6 "Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx"
            @__ctrl.CssClass = "popupStatistic";
            
            #line default
            #line hidden
            
            System.Web.UI.WebControls.Label __ctrl1;
            __ctrl1 = __BuildControlPopUpTitle();
            
            global::System.Web.UI.WebControls.Panel __ctrl2;
            __ctrl2 = __BuildControlImagePanel();
            
            System.Web.UI.UpdatePanel __ctrl3;
            __ctrl3 = __BuildControl__control2();
            
            System.Web.UI.WebControls.Label __ctrl4;
            __ctrl4 = __BuildControlDescriptionLabel();
            
            System.Web.UI.HtmlControls.HtmlGenericControl __ctrl5;
            __ctrl5 = __BuildControl__control4();
            
            @__ctrl.Controls.Add(new global::System.Web.UI.LiteralControl("\r\n\r\n    <div class=\"popupTitle\">\r\n        <h4>\r\n            "));
            @__ctrl.Controls.Add(__ctrl1);
            @__ctrl.Controls.Add(new global::System.Web.UI.LiteralControl("\r\n        </h4>\r\n    </div>\r\n\r\n    \r\n    <div class=\"popupContent\">\r\n\r\n        \r\n        "));
            @__ctrl.Controls.Add(__ctrl2);
            @__ctrl.Controls.Add(new global::System.Web.UI.LiteralControl("\r\n\r\n        \r\n        "));
            @__ctrl.Controls.Add(__ctrl3);
            @__ctrl.Controls.Add(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n        <div class=\"popupDescription\">\r\n            <b>\r\n                "));
            @__ctrl.Controls.Add(__ctrl4);
            @__ctrl.Controls.Add(new global::System.Web.UI.LiteralControl("\r\n            </b>\r\n        </div>\r\n\r\n\r\n        <div class=\"popup-Button-Container\" style=\"float: right\">\r\n            "));
            @__ctrl.Controls.Add(__ctrl5);
            @__ctrl.Controls.Add(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n    </div>\r\n"));
            PopUpStatistic = @__ctrl  ;
            return @__ctrl;
        }
        
        private void __BuildControlTree(panels_computer_assistants_statistics_popupshowcsv_ascx __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));

            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 1079, true));
            System.Web.UI.WebControls.Panel __ctrl1;
            __ctrl1 = __BuildControlContentBlocker();
            
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
            System.Web.UI.WebControls.HiddenField __ctrl2;
            __ctrl2 = __BuildControlHiddenPath();
            
            @__parser.AddParsedSubObject(__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            System.Web.UI.WebControls.HiddenField __ctrl3;
            __ctrl3 = __BuildControlHiddenCSV();
            
            @__parser.AddParsedSubObject(__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n"));
            System.Web.UI.WebControls.Panel __ctrl4;
            __ctrl4 = __BuildControlPopUpStatistic();
            
            @__parser.AddParsedSubObject(__ctrl4);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(__stringResource, 0);
            __BuildControlTree(this);
        }
        
        public panels_computer_assistants_statistics_popupshowcsv_ascx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/Statistics/PopUpShowCSV.ascx";
            if ((global::ASP.panels_computer_assistants_statistics_popupshowcsv_ascx.@__initialized == false)) {
                global::ASP.panels_computer_assistants_statistics_popupshowcsv_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_assistants_statistics_popupshowcsv_ascx.@__initialized = true;
            }
        }
    }
}
