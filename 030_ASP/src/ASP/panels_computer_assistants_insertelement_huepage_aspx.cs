/*
 * Builds and serves an ASP.NET Web Forms page that runs inside the Bootstrap master page. The
 * constructor loads the string resource and the dependency list once per application domain.
 * FrameworkInitialize then binds that resource, builds the control tree and registers the
 * dependencies. The tree fills two master placeholders: "head" is written straight to the output
 * by a render delegate, and "ContentPlaceHolder" gets a hidden field, a title, a back button and
 * six div panels that all start with display:none. Each builder creates one control, stores it in
 * the matching page field where there is one, sets its attributes and appends its children, so the
 * order of AddParsedSubObject calls is the order in which they render.
 */
#pragma warning disable 1591
namespace ASP {
    /// <summary>
    /// Implementing IRequiresSessionState makes the runtime give this handler read and write
    /// session state for each request. Implementing IHttpHandler lets the runtime hand requests for
    /// the page's virtual path straight to ProcessRequest.
    /// </summary>
    public class panels_computer_assistants_insertelement_huepage_aspx : global::Panels_Computer_Assistants_InsertElement_HuePage, System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler {
        /// <summary>
        /// Static, so it is shared by every instance in the application domain; it stays false
        /// until the first constructor finishes the one-time loading below.
        /// </summary>
        private static bool @__initialized;
        /// <summary>
        /// Opaque handle returned by ReadStringResource; every offset and length pair passed to
        /// WriteUTF8ResourceString or CreateResourceBasedLiteralControl in this class indexes into
        /// it.
        /// </summary>
        private static object @__stringResource;
        /// <summary>
        /// Wrapped form of the eight dependency paths, built once and reused by every instance in
        /// FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;

        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_insertelement_huepage_aspx() {
            // Set on every instance before anything else, because relative paths and the loading
            // below are resolved against this virtual path.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/InsertElement/HuePage.aspx";
            // Only the first construction pays for reading the resource and wrapping the
            // dependencies; later instances reuse the static values.
            if ((global::ASP.panels_computer_assistants_insertelement_huepage_aspx.@__initialized == false)) {
                // Reads the string resource tied to this page type; FrameworkInitialize later
                // hands it to the base class so resource slices can be written out.
                global::ASP.panels_computer_assistants_insertelement_huepage_aspx.@__stringResource = this.ReadStringResource();
                string[] dependencies;
                // The array length must equal the number of entries assigned below; adding a ninth
                // path without growing the array throws IndexOutOfRangeException on the first
                // request.
                dependencies = new string[8];
                // The list holds the master page, the button user control, the FoundGateway user
                // control and this page, each as both markup and code-behind file.
                dependencies[0] = "~/MasterPages/Bootstrap.master.cs";
                dependencies[1] = "~/UserControls/BootstrapButton.ascx.cs";
                dependencies[2] = "~/Panels/Computer/Assistants/InsertElement/FoundGateway.ascx.cs";
                dependencies[3] = "~/Panels/Computer/Assistants/InsertElement/HuePage.aspx.cs";
                dependencies[4] = "~/MasterPages/Bootstrap.master";
                dependencies[5] = "~/UserControls/BootstrapButton.ascx";
                dependencies[6] = "~/Panels/Computer/Assistants/InsertElement/FoundGateway.ascx";
                dependencies[7] = "~/Panels/Computer/Assistants/InsertElement/HuePage.aspx";
                // Converts the path list into the form AddWrappedFileDependencies expects, so the
                // conversion is not repeated on every request.
                global::ASP.panels_computer_assistants_insertelement_huepage_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // Set last, so an exception in the reads above leaves the flag false and the next
                // construction tries the whole load again.
                global::ASP.panels_computer_assistants_insertelement_huepage_aspx.@__initialized = true;
            }
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlContent1(System.Web.UI.Control @__ctrl) {
            // With the delegate set, rendering the container's children calls __RenderContent1
            // with the writer instead of walking a child collection.
            __ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.__RenderContent1));
        }

        /// <summary>
        /// Writes the head markup: the opening of a stylesheet link, the resolved stylesheet path,
        /// then one resource slice with the rest of the head content.
        /// </summary>
        private void __RenderContent1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            // Leaves the href attribute open; the next two writes must follow in this order to
            // close it correctly.
            @__w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            // ResolveUrl turns the app-relative "~" path into a path the browser can use and keeps
            // the query part as written; the result is written without HTML encoding.
            @__w.Write(
this.Page.ResolveUrl("~/css/altavio-add.css?rev16382")
);
            // Writes 2657 bytes starting at offset 10367 of the string resource; the slice ends at
            // 10367 + 2657 = 13024, which is exactly where the slice used by the start panel
            // begins, so the page's slices sit back to back in the resource.
            base.WriteUTF8ResourceString(@__w, 10367, 2657, true);
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenFieldMap() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            // When the web object activator is set, instances come from it instead of from new;
            // each builder below that creates a WebControl repeats this pattern.
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                // Assumes the activator returns a HiddenField for this type; the cast is used
                // directly, so a null or a different type would fail on the next lines.
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                // Without an activator the control is created directly.
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            // Stored in the page field before the ID is set, so the field and the control in the
            // tree are the same object.
            this.@HiddenFieldMap = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "HiddenFieldMap";
            // Static mode makes the rendered id attribute exactly "HiddenFieldMap" no matter which
            // naming containers wrap the content, so client script can find it by that id; the
            // posted form name still follows the control's unique id.
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            #line 1 ""
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control2() {
            System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.TemplateControl = this;
            // Applies any matching skin from the page's style sheet theme before the attribute and
            // text are set.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20");
            // The caption is a fixed literal here, unlike the back button, whose text comes from a
            // global resource, so changing the culture does not change this title.
            @__ctrl.Text = "Hue Leuchten hinzufügen";
            #line 1 ""
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private usercontrols_bootstrapbutton_ascx @__BuildControlButtonBack() {
            usercontrols_bootstrapbutton_ascx @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new usercontrols_bootstrapbutton_ascx();
            }
            this.@ButtonBack = @__ctrl;
            // Initializes the user control against the current page so its own control tree is
            // built before the properties below are set.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonBack";
            // Static client id, as with HiddenFieldMap, so the rendered id is exactly
            // "ButtonBack".
            @__ctrl.ClientIDMode = System.Web.UI.ClientIDMode.Static;
            // Height, Color and TextColor are plain strings passed on to the user control as
            // written, with no units or "#" added here.
            @__ctrl.@Height = "40";
            @__ctrl.@Color = "transparent";
            @__ctrl.@TextColor = "aaa";
            // Reads key BUTTON_BACK_SPECIAL_CHAR from the global resource file "Resource"; if the
            // key is missing the lookup gives null and Convert.ToString turns that into an empty
            // string, so the button renders with no text rather than throwing.
            @__ctrl.@Text = global::System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_BACK_SPECIAL_CHAR"), global::System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control3() {
            System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 46 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // Adds "Jetzt starten" as the label's parsed content.
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("Jetzt starten"));

            #line default
            #line hidden
            #line 1 ""
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Literal @__BuildControl__control4() {
            System.Web.UI.WebControls.Literal @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Literal();
            }
            @__ctrl.Text = "Jetzt kaufen";
            #line 1 ""
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlBtnBuyBabylon() {
            // Plain div created with new rather than through the activator, since it is an HTML
            // generic control; the same holds for every div builder in this class.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.@BtnBuyBabylon = @__ctrl;
            // The attributes that follow give the div button styling and an inline onclick that
            // opens an external page in a new window or tab; returning false from the handler
            // stops the click's default action.
            @__ctrl.ID = "BtnBuyBabylon";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "btn btn-light m-3");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onclick", "window.open(\'https://shop.vendor.example/de/shop/products\', \'_blank\');return false;");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 50 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // Whitespace literals around the caption only reproduce the markup's indentation in the output.
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                "));

            #line default
            #line hidden
            System.Web.UI.WebControls.Literal @__ctrl1;
            #line 51 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
// The caption literal is built and added between the two whitespace literals, so it renders inside
// the div.
@__ctrl1 = @__BuildControl__control4();

            #line default
            #line hidden
            #line 51 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl1);

            #line default
            #line hidden
            #line 51 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));

            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Literal @__BuildControl__control5() {
            System.Web.UI.WebControls.Literal @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Literal();
            }
            @__ctrl.Text = "Installationsanleitung";
            #line 1 ""
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlBtnManalBabylon() {
            // Second external-link div of the start panel; it has a different style class from
            // BtnBuyBabylon and opens another external page in a new window or tab.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.@BtnManalBabylon = @__ctrl;
            @__ctrl.ID = "BtnManalBabylon";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "btn btn-default m-2");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onclick", "window.open(\'https://www.vendor.example\', \'_blank\');return false;");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 55 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                "));

            #line default
            #line hidden
            System.Web.UI.WebControls.Literal @__ctrl1;
            #line 56 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl1 = @__BuildControl__control5();

            #line default
            #line hidden
            #line 56 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl1);

            #line default
            #line hidden
            #line 56 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));

            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlPageHueStart() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.@PageHueStart = @__ctrl;
            // The panel divs set TemplateControl to the page; the button divs inside them do not.
            @__ctrl.TemplateControl = this;
            // The panel is emitted with inline display:none, so it is hidden until something
            // changes that style on the client or sets it from server code.
            @__ctrl.ID = "PageHueStart";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 38 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // Opens the centering wrapper, the insertDevicePage box and its title div; the closing tags come
 // in the last literal of this method.
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            <div style=\"display: flex; width: 100%; align-items: center; justify-content: center;\">\r\n                <div class=\"insertDevicePage\">\r\n                    <div class=\"insertDevicePage-title\">\r\n                        "));

            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl1;
            #line 41 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl1 = @__BuildControl__control3();

            #line default
            #line hidden
            #line 41 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl1);

            #line default
            #line hidden
            #line 41 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // Slice of 645 bytes at offset 13024, ending at 13669 where the pair panel's slice starts; the
 // false argument marks it as not plain ASCII.
 @__parser.AddParsedSubObject(base.CreateResourceBasedLiteralControl(13024, 645, false));

            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            #line 49 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
// Buttons are appended after the resource slice, so they render below that static text and in this
// order: buy first, then manual.
@__ctrl2 = @__BuildControlBtnBuyBabylon();

            #line default
            #line hidden
            #line 49 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl2);

            #line default
            #line hidden
            #line 49 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));

            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3;
            #line 54 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl3 = @__BuildControlBtnManalBabylon();

            #line default
            #line hidden
            #line 54 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl3);

            #line default
            #line hidden
            #line 54 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // Closes the button row, text box, insertDevicePage box and centering wrapper opened earlier in
 // this panel.
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                    </div>\r\n                </div>\r\n            </div>\r\n        "));

            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control6() {
            System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 64 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("Jetzt HUE-Bridge verbinden"));

            #line default
            #line hidden
            #line 1 ""
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlTxtPageHuePairGateway() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.@TxtPageHuePairGateway = @__ctrl;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "insertDevicePage-text");
            // The ID is set after the class attribute; order does not matter here because neither
            // step depends on the other.
            @__ctrl.ID = "TxtPageHuePairGateway";
            #line 1 ""
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Literal @__BuildControl__control7() {
            System.Web.UI.WebControls.Literal @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Literal();
            }
            @__ctrl.Text = "Verbinden";
            #line 1 ""
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlBtnPairGateway() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.@BtnPairGateway = @__ctrl;
            @__ctrl.ID = "BtnPairGateway";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "btn btn-light m-2");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 71 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                "));

            #line default
            #line hidden
            System.Web.UI.WebControls.Literal @__ctrl1;
            #line 72 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl1 = @__BuildControl__control7();

            #line default
            #line hidden
            #line 72 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl1);

            #line default
            #line hidden
            #line 72 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));

            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlPageHuePairGateway() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.@PageHuePairGateway = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PageHuePairGateway";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 58 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            <div style=\"display: flex; width: 100%; align-items: center; justify-content: center;\">\r\n                <div class=\"insertDevicePage\">\r\n                    <div class=\"insertDevicePage-title\">\r\n                        "));

            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl1;
            #line 61 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl1 = @__BuildControl__control6();

            #line default
            #line hidden
            #line 61 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl1);

            #line default
            #line hidden
            #line 61 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // Slice of 338 bytes at offset 13669, ending at 14007 where the not-found panel's slice starts;
 // true marks it as plain ASCII.
 @__parser.AddParsedSubObject(base.CreateResourceBasedLiteralControl(13669, 338, true));

            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            #line 68 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl2 = @__BuildControlTxtPageHuePairGateway();

            #line default
            #line hidden
            #line 68 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl2);

            #line default
            #line hidden
            #line 68 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // Opens the insertDevicePage-buttons row that wraps BtnPairGateway; it is closed in the final
 // literal together with the outer boxes.
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        <div class=\"insertDevicePage-buttons\">\r\n                            "));

            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3;
            #line 70 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl3 = @__BuildControlBtnPairGateway();

            #line default
            #line hidden
            #line 70 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl3);

            #line default
            #line hidden
            #line 70 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                    </div>\r\n                </div>\r\n            </div>\r\n        "));

            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control8() {
            System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 80 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("Jetzt HUE-Bridge verbinden"));

            #line default
            #line hidden
            #line 1 ""
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Literal @__BuildControl__control9() {
            System.Web.UI.WebControls.Literal @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Literal();
            }
            @__ctrl.Text = "Mehr erfahren";
            #line 1 ""
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlBtnNotFoundBabylon() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.@BtnNotFoundBabylon = @__ctrl;
            @__ctrl.ID = "BtnNotFoundBabylon";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "btn btn-light m-2");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onclick", "window.open(\'https://portal.vendor.example/Cello/Buy/\', \'_blank\');return false;");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 87 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                "));

            #line default
            #line hidden
            System.Web.UI.WebControls.Literal @__ctrl1;
            #line 88 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl1 = @__BuildControl__control9();

            #line default
            #line hidden
            #line 88 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl1);

            #line default
            #line hidden
            #line 88 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));

            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlPageHueNotFound() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.@PageHueNotFound = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PageHueNotFound";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 74 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            <div style=\"display: flex; width: 100%; align-items: center; justify-content: center;\">\r\n                <div class=\"insertDevicePage\">\r\n                    <div class=\"insertDevicePage-title\">\r\n                        "));

            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl1;
            #line 77 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl1 = @__BuildControl__control8();

            #line default
            #line hidden
            #line 77 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl1);

            #line default
            #line hidden
            #line 77 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // Slice of 617 bytes at offset 14007, ending at 14624 where the all-ok panel's slice starts.
 @__parser.AddParsedSubObject(base.CreateResourceBasedLiteralControl(14007, 617, true));

            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            #line 85 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl2 = @__BuildControlBtnNotFoundBabylon();

            #line default
            #line hidden
            #line 85 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl2);

            #line default
            #line hidden
            #line 85 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                    </div>\r\n                </div>\r\n            </div>\r\n        "));

            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control10() {
            System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 97 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("Alles bestens"));

            #line default
            #line hidden
            #line 1 ""
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Literal @__BuildControl__control11() {
            System.Web.UI.WebControls.Literal @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Literal();
            }
            @__ctrl.Text = "Leuchten einfügen";
            #line 1 ""
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlBtnInsertDevice() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.@BtnInsertDevice = @__ctrl;
            @__ctrl.ID = "BtnInsertDevice";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "btn btn-light m-2");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 104 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                "));

            #line default
            #line hidden
            System.Web.UI.WebControls.Literal @__ctrl1;
            #line 105 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl1 = @__BuildControl__control11();

            #line default
            #line hidden
            #line 105 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl1);

            #line default
            #line hidden
            #line 105 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            "));

            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlPageHueAllOk() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.@PageHueAllOk = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PageHueAllOk";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 90 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            <div style=\"display: flex; width: 100%; align-items: center; justify-content: center;\">\r\n                <div class=\"insertDevicePage\">\r\n                    <div class=\"insertDevicePage-title\">\r\n                        "));

            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl1;
            #line 93 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl1 = @__BuildControl__control10();

            #line default
            #line hidden
            #line 93 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl1);

            #line default
            #line hidden
            #line 93 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // Slice of 619 bytes at offset 14624, ending at 15243 where the overlay's first slice starts.
 @__parser.AddParsedSubObject(base.CreateResourceBasedLiteralControl(14624, 619, false));

            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            #line 103 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl2 = @__BuildControlBtnInsertDevice();

            #line default
            #line hidden
            #line 103 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl2);

            #line default
            #line hidden
            #line 103 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                        </div>\r\n                    </div>\r\n                </div>\r\n            </div>\r\n        "));

            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control12() {
            System.Web.UI.WebControls.Label @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 114 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("Verbindungsvorgang läuft"));

            #line default
            #line hidden
            #line 1 ""
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Literal @__BuildControl__control13() {
            System.Web.UI.WebControls.Literal @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Literal)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Literal();
            }
            @__ctrl.Text = "Abbrechen";
            #line 1 ""
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlBtnPairingOverlayCancel() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.@BtnPairingOverlayCancel = @__ctrl;
            @__ctrl.ID = "BtnPairingOverlayCancel";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "btn btn-light m-2");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onclick", "HidePairingOverlay();return false;");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 121 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                    "));

            #line default
            #line hidden
            System.Web.UI.WebControls.Literal @__ctrl1;
            #line 122 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl1 = @__BuildControl__control13();

            #line default
            #line hidden
            #line 122 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl1);

            #line default
            #line hidden
            #line 122 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                                "));

            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlPageHuePairingOverlay() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.@PageHuePairingOverlay = @__ctrl;
            @__ctrl.TemplateControl = this;
            // Besides its ID the overlay carries the class "PageHuePairingOverlay", so stylesheets
            // can target it by class as well as by id, and like the panels it starts hidden by
            // inline style.
            @__ctrl.ID = "PageHuePairingOverlay";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "PageHuePairingOverlay");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 107 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // First overlay slice, 305 bytes at 15243, ends at 15548, where the second slice at the label's
 // other side begins; the two slices wrap the title label.
 @__parser.AddParsedSubObject(base.CreateResourceBasedLiteralControl(15243, 305, true));

            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl1;
            #line 110 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl1 = @__BuildControl__control12();

            #line default
            #line hidden
            #line 110 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl1);

            #line default
            #line hidden
            #line 110 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // Second overlay slice, 489 bytes at 15548, ends at 16037 where the gateway list's slice starts.
 @__parser.AddParsedSubObject(base.CreateResourceBasedLiteralControl(15548, 489, true));

            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            #line 126 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl2 = @__BuildControlBtnPairingOverlayCancel();

            #line default
            #line hidden
            #line 126 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl2);

            #line default
            #line hidden
            #line 126 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // Closes five nested levels, one more than the other panels' closing literals, matching the extra
 // wrapper opened inside the overlay's resource slices.
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                            </div>\r\n                        </div>\r\n                    </div>\r\n                </div>\r\n            </div>\r\n        "));

            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.PlaceHolder @__BuildControlPlaceHolderBabylons() {
            System.Web.UI.WebControls.PlaceHolder @__ctrl;
            global::System.IServiceProvider serviceProvider = ((global::System.IServiceProvider)(global::WebObjectActivatorStandIn.WebObjectActivator));
            if ((serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            }
            this.@PlaceHolderBabylons = @__ctrl;
            @__ctrl.ID = "PlaceHolderBabylons";
            #line 1 ""
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlPageHueGatewaysList() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.@PageHueGatewaysList = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "PageHueGatewaysList";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 129 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // Slice of 323 bytes at 16037, ending at 16360 where the final slice of the main content starts.
 @__parser.AddParsedSubObject(base.CreateResourceBasedLiteralControl(16037, 323, true));

            #line default
            #line hidden
            System.Web.UI.WebControls.PlaceHolder @__ctrl1;
            #line 137 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl1 = @__BuildControlPlaceHolderBabylons();

            #line default
            #line hidden
            #line 137 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl1);

            #line default
            #line hidden
            #line 137 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                </div>\r\n            </div>\r\n        "));

            #line default
            #line hidden
            return @__ctrl;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlContent2(System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 29 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    "));

            #line default
            #line hidden
            System.Web.UI.WebControls.HiddenField @__ctrl1;
            #line 31 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl1 = @__BuildControlHiddenFieldMap();

            #line default
            #line hidden
            #line 31 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl1);

            #line default
            #line hidden
            #line 31 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // Opens the outer div with id "PageHue"; it is not closed here, so its closing tag has to come
 // from the final resource slice at the end of this method.
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n    \r\n    \r\n    \r\n    <div id=\"PageHue\">\r\n\r\n        <div class=\"clearMediumSpace\"></div>\r\n        \r\n        <div class=\"w-100 inline-center\">\r\n            "));

            #line default
            #line hidden
            System.Web.UI.WebControls.Label @__ctrl2;
            #line 43 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
// The title label is built and appended inside the centered header row just opened.
@__ctrl2 = @__BuildControl__control2();

            #line default
            #line hidden
            #line 43 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl2);

            #line default
            #line hidden
            #line 43 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            <div class=\"w-100 m-3 gradientLine-long\"></div>\r\n        </div>\r\n        <div class=\"clearMediumSpace\"></div>\r\n\r\n        <div style=\"position: absolute; top: 8px; left: 12px;\">\r\n            "));

            #line default
            #line hidden
            usercontrols_bootstrapbutton_ascx @__ctrl3;
            #line 48 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
// The back button lands inside an absolutely positioned div near the top left corner, which the
// next literal closes.
@__ctrl3 = @__BuildControlButtonBack();

            #line default
            #line hidden
            #line 48 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl3);

            #line default
            #line hidden
            #line 48 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n\r\n        "));

            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl4;
            #line 52 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
// The panels follow one after another in the output; since all start hidden, which one the user
// sees depends only on their display styles after load.
@__ctrl4 = @__BuildControlPageHueStart();

            #line default
            #line hidden
            #line 52 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl4);

            #line default
            #line hidden
            #line 52 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));

            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl5;
            #line 56 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl5 = @__BuildControlPageHuePairGateway();

            #line default
            #line hidden
            #line 56 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl5);

            #line default
            #line hidden
            #line 56 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));

            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl6;
            #line 72 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl6 = @__BuildControlPageHueNotFound();

            #line default
            #line hidden
            #line 72 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl6);

            #line default
            #line hidden
            #line 72 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));

            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl7;
            #line 88 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl7 = @__BuildControlPageHueAllOk();

            #line default
            #line hidden
            #line 88 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl7);

            #line default
            #line hidden
            #line 88 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));

            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl8;
            #line 106 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
// The overlay comes after the four panels, so with equal stacking settings it is drawn over them
// when shown.
@__ctrl8 = @__BuildControlPageHuePairingOverlay();

            #line default
            #line hidden
            #line 106 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl8);

            #line default
            #line hidden
            #line 106 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n        "));

            #line default
            #line hidden
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl9;
            #line 127 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
@__ctrl9 = @__BuildControlPageHueGatewaysList();

            #line default
            #line hidden
            #line 127 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 @__parser.AddParsedSubObject(@__ctrl9);

            #line default
            #line hidden
            #line 127 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // Last and largest slice, 8161 bytes at 16360, ending at 16360 + 8161 = 24521; it carries all
 // remaining markup of the content placeholder, including the closing of the PageHue div.
 @__parser.AddParsedSubObject(base.CreateResourceBasedLiteralControl(16360, 8161, false));

            #line default
            #line hidden
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_insertelement_huepage_aspx @__ctrl) {
            // The master page is fixed here, before PreInit, so page code can still replace it in
            // PreInit but not afterwards.
            @__ctrl.MasterPageFile = "~/MasterPages/Bootstrap.master";
            // Runs the page's culture setup before any template is instantiated, so the global
            // resource lookup for the back button uses the culture chosen here.
            this.InitializeCulture();
            // The key "head" must match a ContentPlaceHolder ID in the master; if the master has
            // no such placeholder, applying the master throws an HttpException.
            this.AddContentTemplate("head", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControlContent1)));
            // Same rule for "ContentPlaceHolder"; the CompiledTemplateBuilder only calls
            // __BuildControlContent2 when the master instantiates the template into its
            // placeholder.
            this.AddContentTemplate("ContentPlaceHolder", new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControlContent2)));
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            #line 9 "Panels/Computer/Assistants/InsertElement/HuePage.aspx"
 // Whitespace between the page directives and the content blocks, added as a top-level literal of
 // the page.
 @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n"));

            #line default
            #line hidden
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Must come before __BuildControlTree, because the builders call
            // CreateResourceBasedLiteralControl and the head delegate calls
            // WriteUTF8ResourceString, and both read from this resource.
            base.SetStringResourcePointer(global::ASP.panels_computer_assistants_insertelement_huepage_aspx.@__stringResource, 0);
            this.@__BuildControlTree(this);
            // Registers the eight shared dependency paths with the response, so any cached output
            // of this page depends on those files.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_assistants_insertelement_huepage_aspx.@__fileDependencies);
            // Enables request validation, so form, query string or cookie values that contain
            // markup-like input raise an exception when the page reads them.
            this.Request.ValidateInput();
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return -2083003477;
        }

        [System.Diagnostics.DebuggerNonUserCode()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
#pragma warning restore 1591
