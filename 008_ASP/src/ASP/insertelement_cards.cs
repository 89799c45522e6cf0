namespace ASP {
    using System;
    using System.Configuration.Assemblies;
    using System.Diagnostics;
    using System.Drawing;
    using System.Security.Permissions;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Compilation;
    using System.Web.Configuration;
    using System.Web.Management;
    using System.Web.Profile;
    using System.Web.Hosting;
    using System.Web.Script.Serialization;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Xml.Serialization;
    using System.Web.Security.AntiXss;

    
    /// <summary>
    /// User control for ManualCard.ascx, derived from the code-behind class. It builds one card: a
    /// div holding an image, a fixed German title, a fixed German description and the "next"
    /// button. The code-behind later sets that button's client-side click.
    /// </summary>
    public class panels_computer_assistants_insertelement_manualcard_ascx : global::Panels_Computer_Assistants_InsertElement_ManualCard {
        
        /// <summary>
        /// Shared by every instance of this control type. It makes the string resource be read on
        /// first construction only.
        /// </summary>
        private static bool @__initialized;

        private static object @__stringResource;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_insertelement_manualcard_ascx() {
            // This path is what app-relative URLs and the template directory resolve against. If
            // it changes while the .ascx stays where it is, ResolveUrl results go wrong.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/InsertElement/ManualCard.ascx";
            if ((global::ASP.panels_computer_assistants_insertelement_manualcard_ascx.@__initialized == false)) {
                // Read once per type and reused by every later instance through
                // SetStringResourcePointer in FrameworkInitialize.
                global::ASP.panels_computer_assistants_insertelement_manualcard_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_assistants_insertelement_manualcard_ascx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Builds the card title. Unlike the other two cards, this text is a fixed literal and not
        /// a global resource, so it does not change with the UI culture.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control2() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            // When a WebObjectActivator is registered, that service provider creates the label.
            // Otherwise it is constructed directly, so the control works both with and without
            // dependency injection.
            if ((__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // The stylesheet skin is applied before Text is set, so the explicit values below take
            // precedence over any skin values.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.Text = "Manuell";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control3() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // Label renders Text without HTML encoding, so the <br /> shows as a line break and
            // not as literal text.
            @__ctrl.Text = "Hier könnnen Sie Geräte einfügen, für die es noch keinen Assistenten gibt.<br" +
                " /> Nur für Experten.";
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the "next" button. Page_Load in the code-behind fills in its ClientClick.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_bootstrapbutton_ascx @__BuildControlButtonRunPage() {
            usercontrols_bootstrapbutton_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new usercontrols_bootstrapbutton_ascx();
            }
            // Assigned to the protected field before anything else. Page_Load in the code-behind
            // dereferences ButtonRunPage, so skipping this would throw there.
            this.ButtonRunPage = @__ctrl;
            // Binds the nested user control to the page so that its own child controls exist
            // before the properties below are set on it.
            @__ctrl.InitializeAsUserControl(this.Page);
            // All three cards use the ID "ButtonRunPage". Their client IDs still differ because
            // each UserControl is its own naming container.
            @__ctrl.ID = "ButtonRunPage";
            @__ctrl.Color = "alien";
            @__ctrl.TextColor = "black";
            @__ctrl.Attributes.CssStyle[System.Web.UI.HtmlTextWriterStyle.Display] = "inline-block";
            @__ctrl.Height = "25";
            @__ctrl.Width = "100";
            // Global resource key BUTTON_NEXT, read from the "Resource" file. If the lookup yields
            // null, Convert.ToString turns it into an empty caption, not an exception.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_NEXT"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        /// <summary>
        /// Outer card div. It is stored in CardManual so the code-behind can reach it by field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlCardManual() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.CardManual = @__ctrl;
            @__ctrl.ID = "CardManual";
            @__ctrl.Attributes["class"] = "text-center card";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Child controls render in the order they are added. The literal opens the image,
            // title container and title divs, and the label is then inserted inside the open title
            // div.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div class=\"cardImage\" style=\"background-image: url(\'/Visi2/img/Integrate" +
                        "/Manual_200x135.png\');\"></div>\r\n    <div class=\"cardTitleContainer\">\r\n        <d" +
                        "iv class=\"title white font-15 font-weight-bold\">\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl2);
            // Closes the title divs and opens the subtitle containers. Each literal's open tags
            // are closed by a later literal, so literals and controls must keep this sequence.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n    <div class=\"cardSubTitleContainer\">\r\n        " +
                        "<div class=\"subtitle white font-12\">\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl3);
            // Opens the button container. The button added next renders inside it.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n    <div class=\"cardButtonContainer\">\r\n        "));
            usercontrols_bootstrapbutton_ascx @__ctrl4;
            @__ctrl4 = this.@__BuildControlButtonRunPage();
            @__parser.AddParsedSubObject(@__ctrl4);
            // Closes the button container. The card div itself is closed when it renders its end
            // tag.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Attaches the card div as the only top-level child of this control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_assistants_insertelement_manualcard_ascx @__ctrl) {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            @__ctrl2 = this.@__BuildControlCardManual();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl2);
        }
        
        /// <summary>
        /// Order matters here. Base initialisation runs first, then the shared string resource is
        /// bound, then the control tree is built. The tree therefore exists before any Page_Load in
        /// the code-behind runs.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_insertelement_manualcard_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
namespace ASP {
    using System;
    using System.Configuration.Assemblies;
    using System.Diagnostics;
    using System.Drawing;
    using System.Security.Permissions;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Compilation;
    using System.Web.Configuration;
    using System.Web.Management;
    using System.Web.Profile;
    using System.Web.Hosting;
    using System.Web.Script.Serialization;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Xml.Serialization;
    using System.Web.Security.AntiXss;

    
    /// <summary>
    /// User control for TalriLinCard.ascx. It has the same layout as the manual card, but its title
    /// and description come from global resources, so they follow the current UI culture.
    /// </summary>
    public class panels_computer_assistants_insertelement_babeibcard_ascx : global::Panels_Computer_Assistants_InsertElement_TalriLinCard {
        
        private static bool @__initialized;

        private static object @__stringResource;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_insertelement_babeibcard_ascx() {
            // App-relative URLs and the template directory resolve against this path.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/InsertElement/TalriLinCard.ascx";
            if ((global::ASP.panels_computer_assistants_insertelement_babeibcard_ascx.@__initialized == false)) {
                // Read on first construction only and shared through the static fields.
                global::ASP.panels_computer_assistants_insertelement_babeibcard_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_assistants_insertelement_babeibcard_ascx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control2() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            // A registered WebObjectActivator creates the control. Without one, it is constructed
            // directly.
            if ((__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // The skin is applied before Text, so the resource text below wins over any skin
            // value.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // Title comes from resource key ALTAVIO_TALRILIN. A null result becomes an empty title
            // through Convert.ToString.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "ALTAVIO_TALRILIN"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control3() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // Description comes from resource key MAP_ADD_TALRILIN_DESC. Label does not encode it,
            // so any markup in the resource renders as HTML.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "MAP_ADD_TALRILIN_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_bootstrapbutton_ascx @__BuildControlButtonRunPage() {
            usercontrols_bootstrapbutton_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new usercontrols_bootstrapbutton_ascx();
            }
            // Must be set before Page_Load, which assigns ClientClick through this field.
            this.ButtonRunPage = @__ctrl;
            // Attaches the button to the page before its properties are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonRunPage";
            @__ctrl.Color = "alien";
            @__ctrl.TextColor = "black";
            @__ctrl.Attributes.CssStyle[System.Web.UI.HtmlTextWriterStyle.Display] = "inline-block";
            @__ctrl.Height = "25";
            @__ctrl.Width = "100";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_NEXT"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlCardTalriLin() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.CardTalriLin = @__ctrl;
            @__ctrl.ID = "CardTalriLin";
            @__ctrl.Attributes["class"] = "text-center card";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Image, title and subtitle containers open in this literal and close in later ones,
            // so the add order has to stay as is.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div class=\"cardImage\" style=\"background-image: url(\'/Visi2/img/Integrate" +
                        "/TalriLin_200x135.png\');\"></div>\r\n    <div class=\"cardTitleContainer\">\r\n        <di" +
                        "v class=\"title white font-15 font-weight-bold\">\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n    <div class=\"cardSubTitleContainer\">\r\n        " +
                        "<div class=\"subtitle white font-12\">\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n    <div class=\"cardButtonContainer\">\r\n        "));
            usercontrols_bootstrapbutton_ascx @__ctrl4;
            @__ctrl4 = this.@__BuildControlButtonRunPage();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_assistants_insertelement_babeibcard_ascx @__ctrl) {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            // The card div is the first child. Only whitespace follows it.
            @__ctrl2 = this.@__BuildControlCardTalriLin();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_insertelement_babeibcard_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
namespace ASP {
    using System;
    using System.Configuration.Assemblies;
    using System.Diagnostics;
    using System.Drawing;
    using System.Security.Permissions;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Compilation;
    using System.Web.Configuration;
    using System.Web.Management;
    using System.Web.Profile;
    using System.Web.Hosting;
    using System.Web.Script.Serialization;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Xml.Serialization;
    using System.Web.Security.AntiXss;

    
    /// <summary>
    /// User control for CelloCard.ascx. Its title and description come from global resources, the
    /// same way as in the TalriLin card.
    /// </summary>
    public class panels_computer_assistants_insertelement_cellocard_ascx : global::Panels_Computer_Assistants_InsertElement_CelloCard {
        
        private static bool @__initialized;

        private static object @__stringResource;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_insertelement_cellocard_ascx() {
            // App-relative URLs and the template directory resolve against this path.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/InsertElement/CelloCard.ascx";
            if ((global::ASP.panels_computer_assistants_insertelement_cellocard_ascx.@__initialized == false)) {
                // Read once per type and shared through the static fields.
                global::ASP.panels_computer_assistants_insertelement_cellocard_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_assistants_insertelement_cellocard_ascx.@__initialized = true;
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control2() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            // The activator creates the control when one is registered. Otherwise it is
            // constructed directly.
            if ((__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // The skin is applied before Text, so the explicit text takes precedence.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // Title comes from resource key ALTAVIO_CELLO. If the lookup yields null, the title is
            // empty.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "ALTAVIO_CELLO"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label @__BuildControl__control3() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // Description comes from resource key MAP_ADD_CELLO_DESC. It is rendered unencoded by
            // Label.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "MAP_ADD_CELLO_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_bootstrapbutton_ascx @__BuildControlButtonRunPage() {
            usercontrols_bootstrapbutton_ascx @__ctrl;
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                @__ctrl = ((usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new usercontrols_bootstrapbutton_ascx();
            }
            // Page_Load in the code-behind needs this field before it sets ClientClick.
            this.ButtonRunPage = @__ctrl;
            // Binds the nested control to the page before its properties are configured.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonRunPage";
            @__ctrl.Color = "alien";
            @__ctrl.TextColor = "black";
            @__ctrl.Attributes.CssStyle[System.Web.UI.HtmlTextWriterStyle.Display] = "inline-block";
            @__ctrl.Height = "25";
            @__ctrl.Width = "100";
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_NEXT"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlCardCello() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.CardCello = @__ctrl;
            @__ctrl.ID = "CardCello";
            @__ctrl.Attributes["class"] = "text-center card";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The card markup is split across literals whose open tags are closed later, so the
            // add order must stay as is.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div class=\"cardImage\" style=\"background-image: url(\'/Visi2/img/Integrate" +
                        "/Cello_200x135.png\');\"></div>\r\n    <div class=\"cardTitleContainer\">\r\n        <d" +
                        "iv class=\"title white font-15 font-weight-bold\">\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control2();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n    <div class=\"cardSubTitleContainer\">\r\n        " +
                        "<div class=\"subtitle white font-12\">\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n    <div class=\"cardButtonContainer\">\r\n        "));
            usercontrols_bootstrapbutton_ascx @__ctrl4;
            @__ctrl4 = this.@__BuildControlButtonRunPage();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n"));
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(panels_computer_assistants_insertelement_cellocard_ascx @__ctrl) {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            // The card div is the only control child. The literal after it is whitespace.
            @__ctrl2 = this.@__BuildControlCardCello();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n"));
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_insertelement_cellocard_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
namespace __ASP {
    using System;
    using System.Configuration.Assemblies;
    using System.Diagnostics;
    using System.Drawing;
    using System.Security.Permissions;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Compilation;
    using System.Web.Configuration;
    using System.Web.Management;
    using System.Web.Profile;
    using System.Web.Hosting;
    using System.Web.Script.Serialization;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Xml.Serialization;
    using System.Web.Security.AntiXss;

    
    // Left out of the build: the factory names generated classes that stand nowhere in the
    // tree (cellopage, founddevice, ajaxinsertelement, wagocard, foundgateway); nothing calls it.
#if FAST_OBJECT_FACTORY
    /// <summary>
    /// Creation functions for the pages and controls of the insert-element folder. Each one returns
    /// an instance from the registered WebObjectActivator if there is one, otherwise a new
    /// instance.
    /// </summary>
    internal class FastObjectFactory_app_web_15ocgqhq {
        
        /// <summary>
        /// The private constructor prevents instances. Only the static creation functions are meant
        /// to be used.
        /// </summary>
        private FastObjectFactory_app_web_15ocgqhq() {
        }
        
        private static object Create_ASP_panels_computer_assistants_insertelement_cellopage_aspx() {
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                return ((ASP.panels_computer_assistants_insertelement_cellopage_aspx)(__serviceProvider.GetService(typeof(ASP.panels_computer_assistants_insertelement_cellopage_aspx))));
            }
            return new ASP.panels_computer_assistants_insertelement_cellopage_aspx();
        }
        
        private static object Create_ASP_panels_computer_assistants_insertelement_founddevice_ascx() {
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                return ((ASP.panels_computer_assistants_insertelement_founddevice_ascx)(__serviceProvider.GetService(typeof(ASP.panels_computer_assistants_insertelement_founddevice_ascx))));
            }
            return new ASP.panels_computer_assistants_insertelement_founddevice_ascx();
        }
        
        private static object Create_ASP_panels_computer_assistants_insertelement_foundinterface_ascx() {
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                return ((ASP.panels_computer_assistants_insertelement_foundinterface_ascx)(__serviceProvider.GetService(typeof(ASP.panels_computer_assistants_insertelement_foundinterface_ascx))));
            }
            return new ASP.panels_computer_assistants_insertelement_foundinterface_ascx();
        }
        
        private static object Create_ASP_panels_computer_assistants_insertelement_insertbabeibdevice_ascx() {
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                return ((ASP.panels_computer_assistants_insertelement_insertbabeibdevice_ascx)(__serviceProvider.GetService(typeof(ASP.panels_computer_assistants_insertelement_insertbabeibdevice_ascx))));
            }
            return new ASP.panels_computer_assistants_insertelement_insertbabeibdevice_ascx();
        }
        
        private static object Create_ASP_panels_computer_assistants_insertelement_manualcard_ascx() {
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                return ((ASP.panels_computer_assistants_insertelement_manualcard_ascx)(__serviceProvider.GetService(typeof(ASP.panels_computer_assistants_insertelement_manualcard_ascx))));
            }
            return new ASP.panels_computer_assistants_insertelement_manualcard_ascx();
        }
        
        private static object Create_ASP_panels_computer_assistants_insertelement_babeibcard_ascx() {
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                return ((ASP.panels_computer_assistants_insertelement_babeibcard_ascx)(__serviceProvider.GetService(typeof(ASP.panels_computer_assistants_insertelement_babeibcard_ascx))));
            }
            return new ASP.panels_computer_assistants_insertelement_babeibcard_ascx();
        }
        
        private static object Create_ASP_panels_computer_assistants_insertelement_ajaxinsertelement_aspx() {
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                return ((ASP.panels_computer_assistants_insertelement_ajaxinsertelement_aspx)(__serviceProvider.GetService(typeof(ASP.panels_computer_assistants_insertelement_ajaxinsertelement_aspx))));
            }
            return new ASP.panels_computer_assistants_insertelement_ajaxinsertelement_aspx();
        }
        
        private static object Create_ASP_panels_computer_assistants_insertelement_wagocard_ascx() {
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                return ((ASP.panels_computer_assistants_insertelement_wagocard_ascx)(__serviceProvider.GetService(typeof(ASP.panels_computer_assistants_insertelement_wagocard_ascx))));
            }
            return new ASP.panels_computer_assistants_insertelement_wagocard_ascx();
        }
        
        private static object Create_ASP_panels_computer_assistants_insertelement_huecard_ascx() {
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                return ((ASP.panels_computer_assistants_insertelement_huecard_ascx)(__serviceProvider.GetService(typeof(ASP.panels_computer_assistants_insertelement_huecard_ascx))));
            }
            return new ASP.panels_computer_assistants_insertelement_huecard_ascx();
        }
        
        private static object Create_ASP_panels_computer_assistants_insertelement_cellocard_ascx() {
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                return ((ASP.panels_computer_assistants_insertelement_cellocard_ascx)(__serviceProvider.GetService(typeof(ASP.panels_computer_assistants_insertelement_cellocard_ascx))));
            }
            return new ASP.panels_computer_assistants_insertelement_cellocard_ascx();
        }
        
        private static object Create_ASP_panels_computer_assistants_insertelement_foundgateway_ascx() {
            System.IServiceProvider __serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((__serviceProvider != null)) {
                return ((ASP.panels_computer_assistants_insertelement_foundgateway_ascx)(__serviceProvider.GetService(typeof(ASP.panels_computer_assistants_insertelement_foundgateway_ascx))));
            }
            return new ASP.panels_computer_assistants_insertelement_foundgateway_ascx();
        }
    }
#endif
}
