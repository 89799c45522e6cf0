/*
 * Builds the token entry user control's fixed control tree and hands each built control to the
 * matching protected field of the base class, whose Page_Load and Save fill and read them.
 * FrameworkInitialize starts the chain: the root gets one config row (EntryRow), and that row's
 * Content template builds the token information panel with three labels, the configure button, an
 * empty sub-row and two placeholders. LiteralControls holding whitespace or raw markup sit between
 * the controls so the rendered HTML keeps the layout of the markup. Each builder stores its
 * control in the field before setting its properties, then returns it to its caller, which adds it
 * to the parent.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace ASP {
    public class panels_computer_assistants_identitymanagement_tokenentry_ascx : global::Panels_Computer_Assistants_IdentityManagement_TokenEntry {
        
        private static bool @__initialized;
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_identitymanagement_tokenentry_ascx() {
            // Relative paths such as LoadControl("TokenAssociationControl.ascx") in the base
            // Page_Load resolve against this path's folder, so changing it breaks those loads.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/IdentityManagement/TokenEntry.ascx";
            if ((global::ASP.panels_computer_assistants_identitymanagement_tokenentry_ascx.@__initialized == false)) {
                global::ASP.panels_computer_assistants_identitymanagement_tokenentry_ascx.@__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlLabelTokenName() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            System.Web.UI.WebControls.Label ctrl = @__ctrl;
            // The field is set here, so the base class can write LabelTokenName.Text in Page_Load
            // only after this builder has run.
            this.LabelTokenName = @__ctrl;
            // The theme skin is applied before ID and the other properties, so values set
            // afterwards win over skin values.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelTokenName";
            return ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlLabelTokenCompatability() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            System.Web.UI.WebControls.Label ctrl = @__ctrl;
            this.LabelTokenCompatability = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelTokenCompatability";
            return ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControlLabelType() {
            System.Web.UI.WebControls.Label @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.Label();
            System.Web.UI.WebControls.Label ctrl = @__ctrl;
            this.LabelType = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelType";
            return ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Panel @__BuildControlTokenInformation() {
            System.Web.UI.WebControls.Panel @__ctrl;
            System.Web.UI.IParserAccessor @__parser;
            System.Web.UI.LiteralControl @__ctrl2;
            System.Web.UI.LiteralControl @__ctrl3;
            System.Web.UI.LiteralControl @__ctrl5;
            System.Web.UI.LiteralControl @__ctrl7;
            @__ctrl = new System.Web.UI.WebControls.Panel();
            System.Web.UI.WebControls.Panel ctrl = @__ctrl;
            this.TokenInformation = @__ctrl;
            // The panel is created inside EntryRow's template, so TemplateControl points it back
            // at this control for path and resource resolution.
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.CssClass = "status-Container";
            @__ctrl.ID = "TokenInformation";
            // AddParsedSubObject appends in call order, which is render order: whitespace, name
            // label, whitespace, compatibility label, whitespace, type label, whitespace.
            @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__ctrl2 = new System.Web.UI.LiteralControl();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__ctrl2.Text = "\r\n            ";
            System.Web.UI.WebControls.Label @__ctrl1 = this.@__BuildControlLabelTokenName();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__ctrl3 = new System.Web.UI.LiteralControl();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__ctrl3.Text = "\r\n            ";
            System.Web.UI.WebControls.Label @__ctrl4 = this.@__BuildControlLabelTokenCompatability();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__ctrl5 = new System.Web.UI.LiteralControl();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__ctrl5.Text = "\r\n            ";
            System.Web.UI.WebControls.Label @__ctrl6 = this.@__BuildControlLabelType();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__ctrl7 = new System.Web.UI.LiteralControl();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__ctrl7.Text = "\r\n        ";
            return ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlConfigToken() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            usercontrols_button_ascx ctrl = @__ctrl;
            this.ConfigToken = @__ctrl;
            // The nested button is created with new rather than LoadControl, so it is initialized
            // against the page here, before its properties are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigToken";
            @__ctrl.Symbol = "tmi-settings";
            @__ctrl.Color = "blue";
            @__ctrl.Width = 45;
            @__ctrl.Height = 45;
            // Reads key CONFIG_IDENTITY_TOKEN_EDIT from the global "Resource" file in the current
            // culture; Convert.ToString turns a missing (null) resource into an empty string.
            @__ctrl.Tooltip = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_IDENTITY_TOKEN_EDIT"), System.Globalization.CultureInfo.CurrentCulture);
            // ConfigToken_OnClick builds its redirect URL from IdentityHouseBase and Token.Name,
            // so the host must set both before a click is handled.
            @__ctrl.Click += new System.EventHandler(this.ConfigToken_OnClick);
            return ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control3(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser;
            System.Web.UI.LiteralControl @__ctrl3;
            @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__ctrl3 = new System.Web.UI.LiteralControl();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__ctrl3.Text = "\r\n            ";
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configsubrowcontrol_ascx @__BuildControlConfigSubRow1() {
            usercontrols_config_configsubrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configsubrowcontrol_ascx();
            usercontrols_config_configsubrowcontrol_ascx ctrl = @__ctrl;
            this.ConfigSubRow1 = @__ctrl;
            // Content is assigned before InitializeAsUserControl, and CompiledTemplateBuilder
            // defers running __BuildControl__control3 until the sub-row instantiates its template.
            @__ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control3));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigSubRow1";
            // Title and Subtitle start empty, and the base Page_Load never sets them on this
            // sub-row.
            @__ctrl.Title = "";
            @__ctrl.Subtitle = "";
            return ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderAssociation() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            System.Web.UI.WebControls.PlaceHolder ctrl = @__ctrl;
            this.PlaceHolderAssociation = @__ctrl;
            // The base class adds TokenAssociationControl instances here in Page_Load, and Save
            // casts every child of this placeholder to that type, so any other control added here
            // would make Save throw.
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PlaceHolderAssociation";
            return ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderCompatableReader() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            System.Web.UI.WebControls.PlaceHolder ctrl = @__ctrl;
            // Receives the reader sub-row in Page_Load; when no compatible reader exists nothing
            // is added, so the section renders empty.
            this.PlaceHolderCompatableReader = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PlaceHolderCompatableReader";
            return ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control2(System.Web.UI.Control __ctrl) {
            System.Web.UI.IParserAccessor @__parser;
            System.Web.UI.LiteralControl @__ctrl2;
            System.Web.UI.LiteralControl @__ctrl3;
            System.Web.UI.LiteralControl @__ctrl4;
            System.Web.UI.LiteralControl @__ctrl5;
            System.Web.UI.LiteralControl @__ctrl6;
            System.Web.UI.LiteralControl @__ctrl7;
            @__parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            @__ctrl2 = new System.Web.UI.LiteralControl();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__ctrl2.Text = "\r\n\r\n        ";
            // This is the only call that builds the information panel, so its three labels exist
            // only once EntryRow has instantiated this template.
            System.Web.UI.WebControls.Panel @__ctrl8 = this.@__BuildControlTokenInformation();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__ctrl3 = new System.Web.UI.LiteralControl();
            @__parser.AddParsedSubObject(@__ctrl3);
            // The opening div here is closed by the literal after the button; both literals must
            // change together to keep the markup balanced.
            @__ctrl3.Text = "\r\n\r\n\r\n        <div class=\"right-Button\">\r\n            ";
            usercontrols_button_ascx @__ctrl9 = this.@__BuildControlConfigToken();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__ctrl4 = new System.Web.UI.LiteralControl();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__ctrl4.Text = "\r\n        </div>\r\n        \r\n        \r\n        ";
            usercontrols_config_configsubrowcontrol_ascx @__ctrl10 = this.@__BuildControlConfigSubRow1();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__ctrl5 = new System.Web.UI.LiteralControl();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__ctrl5.Text = "\r\n\r\n        ";
            System.Web.UI.WebControls.PlaceHolder @__ctrl11 = this.@__BuildControlPlaceHolderAssociation();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__ctrl6 = new System.Web.UI.LiteralControl();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__ctrl6.Text = "\r\n        ";
            System.Web.UI.WebControls.PlaceHolder @__ctrl12 = this.@__BuildControlPlaceHolderCompatableReader();
            @__parser.AddParsedSubObject(@__ctrl12);
            @__ctrl7 = new System.Web.UI.LiteralControl();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__ctrl7.Text = "\r\n        \r\n    ";
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlEntryRow() {
            usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new usercontrols_config_configrowcontrol_ascx();
            usercontrols_config_configrowcontrol_ascx ctrl = @__ctrl;
            this.EntryRow = @__ctrl;
            // The whole inner layout is supplied as EntryRow's template, so EntryRow decides where
            // those controls are placed in its own output.
            @__ctrl.Content = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "EntryRow";
            return ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_assistants_identitymanagement_tokenentry_ascx @__ctrl) {
            System.Web.UI.IParserAccessor @__parser;
            usercontrols_config_configrowcontrol_ascx @__ctrl1;
            @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__ctrl1 = this.@__BuildControlEntryRow();
            @__parser.AddParsedSubObject(@__ctrl1);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
        }
    }
}
