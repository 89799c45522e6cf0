namespace ASP {
    public class panels_computer_assistants_logandrecord_popuprecord_ascx : global::Panels_Computer_Assistants_LogAndRecord_PopUpRecord {
        private static bool __initialized;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_logandrecord_popuprecord_ascx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/LogAndRecord/PopUpRecord.ascx";
            if ((global::ASP.panels_computer_assistants_logandrecord_popuprecord_ascx.__initialized == false)) {
                global::ASP.panels_computer_assistants_logandrecord_popuprecord_ascx.__initialized = true;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlContentBlocker() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Panel)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }

            this.ContentBlocker = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ContentBlocker";
            @__ctrl.Visible = false;
            @__ctrl.CssClass = "contentBlockerRecording";

            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField __BuildControlHiddenPath() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.HiddenField)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }

            this.HiddenPath = @__ctrl;
            @__ctrl.ID = "HiddenPath";

            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField __BuildControlHiddenCSV() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.HiddenField)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }

            this.HiddenCSV = @__ctrl;
            @__ctrl.ID = "HiddenCSV";

            return @__ctrl;
        }

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField __BuildControlHiddenInstance() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;


            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.HiddenField)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }

            this.HiddenInstance = @__ctrl;
            @__ctrl.ID = "HiddenInstance";

            return @__ctrl;
        }

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField __BuildControlHiddenVideoFileType() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.HiddenField)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.HiddenField));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            }

            this.HiddenVideoFileType = @__ctrl;
            @__ctrl.ID = "HiddenVideoFileType";

            return @__ctrl;
        }

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlPopUpTitle() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }

            this.PopUpTitle = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PopUpTitle";

            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Image __BuildControlImage() {
            global::System.Web.UI.WebControls.Image @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Image)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Image));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Image();
            }

            this.Image = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Image";

            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlImagePanel() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Panel)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }

            this.ImagePanel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ImagePanel";
            @__ctrl.CssClass = "popUpImageDiv";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "text-align: center");
            @__ctrl.Visible = false;
            
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            <div style=\"display: inline-block\">\r\n                "));


            global::System.Web.UI.WebControls.Image __ctrl1 = this.__BuildControlImage();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n            </div>\r\n        "));


            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxBox() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.TextBox)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }

            this.TextBoxBox = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxBox";
            @__ctrl.ReadOnly = true;
            @__ctrl.TextMode = global::System.Web.UI.WebControls.TextBoxMode.MultiLine;
            @__ctrl.Height = new global::System.Web.UI.WebControls.Unit(400D, global::System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(640D, global::System.Web.UI.WebControls.UnitType.Pixel);

            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlTextPanel() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Panel)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }

            this.TextPanel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextPanel";
            @__ctrl.CssClass = "popUpImageDiv";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "margin-left: 40px; margin-top: 20px;");
            @__ctrl.Visible = false;
            
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));


            global::System.Web.UI.WebControls.TextBox __ctrl1 = this.__BuildControlTextBoxBox();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));


            return @__ctrl;
        }

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlMp4VideoSource() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.HtmlControls.HtmlGenericControl)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlGenericControl));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("source");
            }

            this.Mp4VideoSource = @__ctrl;
            @__ctrl.ID = "Mp4VideoSource";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "video/mp4");
            return @__ctrl;
        }

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlMp4Panel() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Panel)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }

            this.Mp4Panel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "Mp4Panel";
            
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                <video width=\"690\" height=\"460\" controls>\r\n                    "));


            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl1 = this.__BuildControlMp4VideoSource();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                  Your browser does not support HTML5 video.\r\n                </video>\r\n            "));


            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlVideoPanel() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Panel)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }

            this.VideoPanel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "VideoPanel";
            @__ctrl.CssClass = "popUpImageDiv";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "margin-left: 5px; margin-right: 5px;");
            @__ctrl.Visible = false;
            
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));


            global::System.Web.UI.WebControls.Panel __ctrl1 = this.__BuildControlMp4Panel();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));


            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlDescriptionLabel() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Label)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }

            this.DescriptionLabel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "DescriptionLabel";
            @__ctrl.CssClass = "PopUpDescriptionLabel";

            return @__ctrl;
        }

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonDownload() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_button_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }

            this.ButtonDownload = @__ctrl;
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDownload";
            @__ctrl.Color = "Blue";
            @__ctrl.Symbol = "tmi-arrow-in-bottom";
            @__ctrl.Width = 50;
            @__ctrl.Tooltip = "Datei herunterladen";
            @__ctrl.CausesValidation = false;
            @__ctrl.Click += new global::System.EventHandler(this.ButtonDownload_OnClick);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlCloseButton() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::ASP.usercontrols_button_ascx)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }

            this.CloseButton = @__ctrl;
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "CloseButton";
            @__ctrl.Color = "Red";
            @__ctrl.Width = 105;
            @__ctrl.CausesValidation = false;
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource","CLOSE"), ((global::System.IFormatProvider)(global::System.Globalization.CultureInfo.CurrentCulture)));
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource","CLOSE"), ((global::System.IFormatProvider)(global::System.Globalization.CultureInfo.CurrentCulture)));
            @__ctrl.Click += new global::System.EventHandler(this.CloseButton_OnClick);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControl__control2() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");

            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "popup-Cancel");
            
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));


            global::ASP.usercontrols_button_ascx __ctrl1 = this.__BuildControlCloseButton();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));


            return @__ctrl;
        }

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlPopUpRecording() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            

            global::System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if (serviceProvider != null) {
                @__ctrl = (global::System.Web.UI.WebControls.Panel)global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }

            this.PopUpRecording = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "PopUpRecording";
            @__ctrl.CssClass = "popupRecording";
            
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n    "));


            global::System.Web.UI.WebControls.HiddenField __ctrl1 = this.__BuildControlHiddenInstance();
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));


            global::System.Web.UI.WebControls.HiddenField __ctrl2 = this.__BuildControlHiddenVideoFileType();
            __parser.AddParsedSubObject(__ctrl2);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n    <div class=\"popupTitle\">\r\n        <h4>\r\n            "));


            global::System.Web.UI.WebControls.Label __ctrl3 = this.__BuildControlPopUpTitle();
            __parser.AddParsedSubObject(__ctrl3);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </h4>\r\n    </div>\r\n\r\n\r\n    \r\n    <div>\r\n\r\n\r\n        \r\n        "));


            global::System.Web.UI.WebControls.Panel __ctrl4 = this.__BuildControlImagePanel();
            __parser.AddParsedSubObject(__ctrl4);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n        \r\n        "));


            global::System.Web.UI.WebControls.Panel __ctrl5 = this.__BuildControlTextPanel();
            __parser.AddParsedSubObject(__ctrl5);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n        \r\n        "));


            global::System.Web.UI.WebControls.Panel __ctrl6 = this.__BuildControlVideoPanel();
            __parser.AddParsedSubObject(__ctrl6);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n        <div class=\"popupDescription\">\r\n            <b>\r\n                "));


            global::System.Web.UI.WebControls.Label __ctrl7 = this.__BuildControlDescriptionLabel();
            __parser.AddParsedSubObject(__ctrl7);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </b>\r\n        </div>\r\n\r\n\r\n        <div style=\"float: left; margin-left: 5px; margin-top: 20px;\">\r\n            "));


            global::ASP.usercontrols_button_ascx __ctrl8 = this.__BuildControlButtonDownload();
            __parser.AddParsedSubObject(__ctrl8);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n        <div class=\"popup-Button-Container\" style=\"float: right; margin-top: 20px; margin-right: 5px;\">\r\n\r\n            "));


            global::System.Web.UI.HtmlControls.HtmlGenericControl __ctrl9 = this.__BuildControl__control2();
            __parser.AddParsedSubObject(__ctrl9);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n    </div>\r\n"));


            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(global::ASP.panels_computer_assistants_logandrecord_popuprecord_ascx __ctrl) {

            global::System.Web.UI.WebControls.Panel __ctrl1 = this.__BuildControlContentBlocker();
            
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(__ctrl1);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n"));


            global::System.Web.UI.WebControls.HiddenField __ctrl2 = this.__BuildControlHiddenPath();
            __parser.AddParsedSubObject(__ctrl2);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));


            global::System.Web.UI.WebControls.HiddenField __ctrl3 = this.__BuildControlHiddenCSV();
            __parser.AddParsedSubObject(__ctrl3);

            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n"));


            global::System.Web.UI.WebControls.Panel __ctrl4 = this.__BuildControlPopUpRecording();
            __parser.AddParsedSubObject(__ctrl4);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.__BuildControlTree(this);
        }
    }
}
