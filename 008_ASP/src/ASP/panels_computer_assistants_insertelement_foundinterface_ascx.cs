/*
 * Builds the markup and server controls of a user control that shows one found device as a card.
 * The card holds an image box, a title label, an address label, a hyperlink and an upload area
 * inside an UpdatePanel. FrameworkInitialize points the control at a string resource, which the
 * constructor reads once per type, and then calls __BuildControlTree. That method adds the
 * DeviceEntry div, whose builder calls each child builder in turn and places literal markup
 * between them. Each builder stores its control in the matching inherited field, so the base class
 * can fill in text, links and styles at run time. Choosing a file clicks a hidden button through
 * script, and that button is registered to cause a full postback.
 */
namespace ASP {
    using System;
    using System.Security.Principal;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Configuration;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    /// <summary>
    /// Fields such as DeviceImage and LabelAddress, and the handler
    /// ButtonUploadDocsAndToolsClicked, are not declared here, so they come from the base class
    /// that this class extends.
    /// </summary>
    public class panels_computer_assistants_insertelement_foundinterface_ascx : Panels_Computer_Assistants_InsertElement_FoundInterface {
        /// <summary>
        /// Static flag shared by all instances; once set, later constructions skip reading the
        /// string resource again.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the string resource read on first construction; FrameworkInitialize hands it to
        /// SetStringResourcePointer for every instance.
        /// </summary>
        private static object @__stringResource;
        
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_insertelement_foundinterface_ascx() {
            // Ties this instance to the app-relative path of its .ascx markup.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/InsertElement/FoundInterface.ascx";
            if ((global::ASP.panels_computer_assistants_insertelement_foundinterface_ascx.@__initialized == false)) {
                global::ASP.panels_computer_assistants_insertelement_foundinterface_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_assistants_insertelement_foundinterface_ascx.@__initialized = true;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDeviceImage() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;

            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");

            this.DeviceImage = @__ctrl;

            @__ctrl.ID = "DeviceImage";

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "height: 150px; width: 150px; background-repeat: no-repeat;");

            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControlLabelDisplayTitle() {
            System.Web.UI.WebControls.Label @__ctrl;

            // When the activator's service provider is set, the Label is resolved through
            // GetService; otherwise it is created with new. The other WebControl builders follow
            // the same pattern.
            System.IServiceProvider @__serviceProvider = WebObjectActivatorStandIn.WebObjectActivator;

            if (@__serviceProvider != null) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }

            this.LabelDisplayTitle = @__ctrl;

            // Applies the page theme's skin for Label before the ID and properties below are set,
            // so the values set here override the skin's.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelDisplayTitle";

            // Starts with empty text, so the title shows nothing until other code sets it.
            @__ctrl.Text = "";

            @__ctrl.CssClass = "font-14";

            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControlLabelAddress() {
            System.Web.UI.WebControls.Label @__ctrl;

            System.IServiceProvider @__serviceProvider = WebObjectActivatorStandIn.WebObjectActivator;

            if (@__serviceProvider != null) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }

            this.LabelAddress = @__ctrl;

            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelAddress";

            @__ctrl.Text = "";

            // The address uses class font-16, one step above the title's font-14.
            @__ctrl.CssClass = "font-16";

            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HyperLink __BuildControlHyperlinkDaliFile() {
            System.Web.UI.WebControls.HyperLink @__ctrl;

            System.IServiceProvider @__serviceProvider = WebObjectActivatorStandIn.WebObjectActivator;

            if (@__serviceProvider != null) {
                @__ctrl = ((System.Web.UI.WebControls.HyperLink)(WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HyperLink))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HyperLink();
            }

            this.HyperlinkDaliFile = @__ctrl;

            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "HyperlinkDaliFile";

            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.FileUpload __BuildControlDocsAndToolsUpload() {
            System.Web.UI.WebControls.FileUpload @__ctrl;

            System.IServiceProvider @__serviceProvider = WebObjectActivatorStandIn.WebObjectActivator;

            if (@__serviceProvider != null) {
                @__ctrl = ((System.Web.UI.WebControls.FileUpload)(WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.FileUpload))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.FileUpload();
            }

            this.DocsAndToolsUpload = @__ctrl;

            // This control lives inside the UpdatePanel's template, so its TemplateControl is set
            // to this user control rather than left to the template.
            @__ctrl.TemplateControl = this;

            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // After the ID is set, an onchange attribute makes choosing a file click every element
            // with class UploadButton. That element is the hidden button built next, so the upload
            // starts without a visible press.
            @__ctrl.ID = "DocsAndToolsUpload";

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onchange", "$(\'.UploadButton\').click();");

            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Button __BuildControlButtonUploadDocsAndTools() {
            System.Web.UI.WebControls.Button @__ctrl;

            System.IServiceProvider @__serviceProvider = WebObjectActivatorStandIn.WebObjectActivator;

            if (@__serviceProvider != null) {
                @__ctrl = ((System.Web.UI.WebControls.Button)(WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Button();
            }

            this.ButtonUploadDocsAndTools = @__ctrl;

            @__ctrl.TemplateControl = this;

            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ButtonUploadDocsAndTools";

            // The UploadButton class is the selector used by the file input's onchange script;
            // renaming it stops the automatic upload.
            @__ctrl.CssClass = "UploadButton";

            @__ctrl.Width = new System.Web.UI.WebControls.Unit(105D, System.Web.UI.WebControls.UnitType.Pixel);

            // The size is set, but the inline style that follows hides the button with display:
            // none, so it is only ever clicked by script.
            @__ctrl.Height = new System.Web.UI.WebControls.Unit(25D, System.Web.UI.WebControls.UnitType.Pixel);

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none;");

            // The caption is read from the global resource file "Resource", key BUTTON_UPLOAD,
            // using the current culture; a missing entry gives an empty caption.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_UPLOAD"), global::System.Globalization.CultureInfo.CurrentCulture);

            // Clicking the button on postback runs the base-class handler
            // ButtonUploadDocsAndToolsClicked.
            @__ctrl.Click += new System.EventHandler(this.ButtonUploadDocsAndToolsClicked);

            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control2(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            
            System.Web.UI.WebControls.FileUpload @__ctrl1;
            @__ctrl1 = this.__BuildControlDocsAndToolsUpload();
            
            @__parser.AddParsedSubObject(@__ctrl1);
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));
            
            System.Web.UI.WebControls.Button @__ctrl2;
            @__ctrl2 = this.__BuildControlButtonUploadDocsAndTools();
            
            @__parser.AddParsedSubObject(@__ctrl2);
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        "));
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.PostBackTrigger __BuildControl__control4() {
            System.Web.UI.PostBackTrigger @__ctrl;

            @__ctrl = new System.Web.UI.PostBackTrigger();

            @__ctrl.ControlID = "ButtonUploadDocsAndTools";

            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control3(System.Web.UI.UpdatePanelTriggerCollection __ctrl) {
            
            System.Web.UI.PostBackTrigger @__ctrl1;
            @__ctrl1 = this.__BuildControl__control4();
            
            __ctrl.Add(@__ctrl1);
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.UpdatePanel __BuildControlUpdatePanelUploadButton() {
            System.Web.UI.UpdatePanel @__ctrl;

            System.IServiceProvider @__serviceProvider = WebObjectActivatorStandIn.WebObjectActivator;

            if (@__serviceProvider != null) {
                @__ctrl = ((System.Web.UI.UpdatePanel)(WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new System.Web.UI.UpdatePanel();
            }

            this.UpdatePanelUploadButton = @__ctrl;

            // The content template defers to __BuildControl__control2, so the upload controls and
            // their fields exist only after the panel creates its content.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control2));

            @__ctrl.ID = "UpdatePanelUploadButton";

            // Adds the trigger after the ID is set, with the button ID it refers to being resolved
            // later against the panel's contents.
            this.__BuildControl__control3(@__ctrl.Triggers);

            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDeviceEntry() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;

            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");

            this.DeviceEntry = @__ctrl;

            @__ctrl.ID = "DeviceEntry";

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "deviceEntry");

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-interfacename", "");

            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("data-devicename", "");

            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            // Literal markup opens the image wrapper; the literals below open and close the body
            // and info divs around each control, so edits must keep the tags balanced.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div class=\"deviceEntry-image\">\r\n        "));
            
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.__BuildControlDeviceImage();
            
            @__parser.AddParsedSubObject(@__ctrl1);
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n    <div class=\"deviceEntry-body\">\r\n        <div class=\"deviceEntry" +
                    "-infos\">\r\n            <div>\r\n                "));
            
            System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.__BuildControlLabelDisplayTitle();
            
            @__parser.AddParsedSubObject(@__ctrl2);
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n            <div>\r\n                "));
            
            System.Web.UI.WebControls.Label @__ctrl3;
            @__ctrl3 = this.__BuildControlLabelAddress();
            
            @__parser.AddParsedSubObject(@__ctrl3);
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </div>\r\n            <div>\r\n                "));
            
            System.Web.UI.WebControls.HyperLink @__ctrl4;
            @__ctrl4 = this.__BuildControlHyperlinkDaliFile();
            
            @__parser.AddParsedSubObject(@__ctrl4);
            
            // The markup between the hyperlink and the upload panel comes from a stretch of the
            // shared string resource, selected by offset and length, rather than an inline
            // literal.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(3137, 437, true));
            
            System.Web.UI.UpdatePanel @__ctrl5;
            @__ctrl5 = this.__BuildControlUpdatePanelUploadButton();
            
            @__parser.AddParsedSubObject(@__ctrl5);
            
            // Closes the div levels still open from the literals above, ending the card body.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n            </div>\r\n        </div>\r\n    </div>\r\n" +
                    ""));

            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlTree(panels_computer_assistants_insertelement_foundinterface_ascx @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.__BuildControlDeviceEntry();
            
            @__parser.AddParsedSubObject(@__ctrl1);
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            // Order matters here. The string resource pointer must be set before the tree is
            // built, because the resource-based literal in __BuildControlDeviceEntry reads from
            // it.
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_insertelement_foundinterface_ascx.@__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}
