/*
 * Builds the server control tree for a panel configuration page: a head with a localized title,
 * six stylesheet links and three script tags, then a script manager, a hidden mode flag, a title
 * label and several initially hidden table rows for choosing a panel, editing its description,
 * picking a language and choosing a scrolling style. Most builder methods ask
 * WebObjectActivatorStandIn.WebObjectActivator for an instance, fall back to a plain constructor,
 * store the control in a base-class field, set its properties, and return it to a parent builder.
 * The parent adds its children through IParserAccessor.AddParsedSubObject, with literal whitespace
 * and markup between them. Child order therefore decides both the rendered HTML and the Controls
 * indexes. The head is the clearest case, because its render delegate reads children by fixed
 * index. Static state is shared by every page instance: a flag and a dependency list that the
 * first constructor run fills once.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using InterfacesAndClasses2;


    public partial class panels_computer_assistants_paneldata_panelconfig_aspx : global::Panels_Computer_Assistants_PanelData_PanelConfig, System.Web.IHttpHandler {

        /// <summary>
        /// Shared by every instance of the page class; once the first constructor run sets it to
        /// true, later instances skip building the dependency list.
        /// </summary>
        private static bool @__initialized;

        /// <summary>
        /// Holds whatever GetWrappedFileDependencies returned for the six virtual paths below; it
        /// is typed as object because only that wrapped form is kept.
        /// </summary>
        private static object @__fileDependencies;

        /// <summary>
        /// Runs for every request's page instance. The virtual path is set before the flag check,
        /// so each instance has it even when the dependency setup is skipped.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_assistants_paneldata_panelconfig_aspx() {
            string[] dependencies;
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/PanelData/PanelConfig.aspx";
            // Only a construction that still sees the flag as false builds the list; after the
            // flag is set at the end of this block the branch is no longer entered.
            if ((ASP.panels_computer_assistants_paneldata_panelconfig_aspx.@__initialized == false)) {
                // The array length must equal the number of assignments below, so adding a
                // dependency means growing it too. The entries come in pairs: each markup file
                // followed by its code-behind, first for the page and then for the Button and
                // Slider user controls.
                dependencies = new string[6];
                dependencies[0] = "~/Panels/Computer/Assistants/PanelData/PanelConfig.aspx";
                dependencies[1] = "~/Panels/Computer/Assistants/PanelData/PanelConfig.aspx.cs";
                dependencies[2] = "~/UserControls/Button.ascx";
                dependencies[3] = "~/UserControls/Button.ascx.cs";
                dependencies[4] = "~/UserControls/Slider.ascx";
                dependencies[5] = "~/UserControls/Slider.ascx.cs";
                // The wrapped list is computed once and stored in the static field, so every later
                // instance shares that same object.
                ASP.panels_computer_assistants_paneldata_panelconfig_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // The flag is set only after the field has been assigned, so a true flag always
                // comes with a stored list.
                ASP.panels_computer_assistants_paneldata_panelconfig_aspx.@__initialized = true;
            }
        }

        /// <summary>
        /// Builds the label that supplies the text inside the HTML title element; it gets no ID and
        /// no field, so other code can reach it only through the title's Controls collection.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control4() {
            System.Web.UI.WebControls.Label @__ctrl;
            // The provider is read once into a local variable for the null test. When one is
            // present, GetService is asked for this exact type and the result is cast. When it is
            // absent, the control is constructed directly.
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // The page's stylesheet skin is applied first, so the Text assigned next takes
            // precedence over any skin value for the same property.
            @__ctrl.ApplyStyleSheetSkin(this);
            // The CONFIG_PANEL_TITLE entry is looked up in the global "Resource" resources and
            // converted with the current culture; a null resource value becomes an empty string
            // through Convert.ToString.
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_PANEL_TITLE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// The title's children are a whitespace literal, the label and another whitespace literal,
        /// added in that order, so the label sits at index 1 of the title's Controls.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTitle @__BuildControl__control3() {
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlTitle)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTitle))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            }
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The literal reproduces the newline and indentation of the markup. Without it the
            // rendered title tag would still work, but the output spacing would change.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }

        /// <summary>
        /// Each stylesheet link builder has the same shape: create the control, store it in the
        /// base-class field, set the ID, add rel and type as raw attributes through
        /// IAttributeAccessor, then set Href.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlAltaVioStyleSheet() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            // Storing the control in the inherited field lets the code-behind class reach this
            // link by name during the page life cycle.
            this.AltaVioStyleSheet = @__ctrl;
            @__ctrl.ID = "AltaVioStyleSheet";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // The leading "~" is resolved against the application root when the link renders, and
            // the query string travels as part of the URL unchanged.
            @__ctrl.Href = "~/css/altavio.css?rev16382";
            return @__ctrl;
        }

        /// <summary>
        /// Second link in the head; it appears at index 2 of the head's Controls and is rendered in
        /// that position by the head's render method.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlboot() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            this.boot = @__ctrl;
            @__ctrl.ID = "boot";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // Loaded after the first stylesheet, so rules here override equal-specificity rules
            // from the earlier link.
            @__ctrl.Href = "~/css/bootstrap/bootstrap.css";
            return @__ctrl;
        }

        /// <summary>
        /// Third link: head index 3. The fonts stylesheet comes after the Bootstrap base.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlfonts() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            this.fonts = @__ctrl;
            @__ctrl.ID = "fonts";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // Application-relative path, resolved like the other links when rendered.
            @__ctrl.Href = "~/css/altavio-fonts.css";
            return @__ctrl;
        }

        /// <summary>
        /// Fourth link: head index 4. The icons stylesheet is added right after the fonts link.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlicons() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            this.icons = @__ctrl;
            @__ctrl.ID = "icons";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio-icons.css";
            return @__ctrl;
        }

        /// <summary>
        /// Fifth link: head index 5. It is a second Bootstrap-related stylesheet that loads after
        /// the base Bootstrap link.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlaltavioboot() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            this.altavioboot = @__ctrl;
            @__ctrl.ID = "altavioboot";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            @__ctrl.Href = "~/css/altavio-bootstrap.css";
            return @__ctrl;
        }

        /// <summary>
        /// Sixth and last link: head index 6, the highest index that the head's render method
        /// writes.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlLink @__BuildControlaltaviobootAdd() {
            System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlLink)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlLink))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            }
            this.altaviobootAdd = @__ctrl;
            @__ctrl.ID = "altaviobootAdd";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
            // Loaded last among the stylesheets, so its rules win over earlier ones that have the
            // same specificity.
            @__ctrl.Href = "~/css/bootstrap/bootstrap.addon.css";
            return @__ctrl;
        }

        /// <summary>
        /// The head is constructed directly with the tag name "head" rather than through the
        /// activator. The title goes in first and the six links follow, giving indices 0 through 6,
        /// which the render method relies on.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlHead @__BuildControl__control2() {
            System.Web.UI.HtmlControls.HtmlHead @__ctrl = new System.Web.UI.HtmlControls.HtmlHead("head");
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control3();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl2;
            @__ctrl2 = this.@__BuildControlAltaVioStyleSheet();
            @__parser.AddParsedSubObject(@__ctrl2);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl3;
            @__ctrl3 = this.@__BuildControlboot();
            @__parser.AddParsedSubObject(@__ctrl3);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl4;
            @__ctrl4 = this.@__BuildControlfonts();
            @__parser.AddParsedSubObject(@__ctrl4);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl5;
            @__ctrl5 = this.@__BuildControlicons();
            @__parser.AddParsedSubObject(@__ctrl5);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl6;
            @__ctrl6 = this.@__BuildControlaltavioboot();
            @__parser.AddParsedSubObject(@__ctrl6);
            System.Web.UI.HtmlControls.HtmlLink @__ctrl7;
            @__ctrl7 = this.@__BuildControlaltaviobootAdd();
            @__parser.AddParsedSubObject(@__ctrl7);
            ((System.Web.UI.Control)(@__ctrl)).SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Render__control2));
            return @__ctrl;
        }

        /// <summary>
        /// Renders the head content by fixed index, so the order of AddParsedSubObject calls in the
        /// head builder must match. For example, inserting an extra link right after the title
        /// would push the last stylesheet to index 7, which is never rendered here.
        /// </summary>
        private void @__Render__control2(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            parameterContainer.Controls[0].RenderControl(@__w);
            parameterContainer.Controls[1].RenderControl(@__w);
            parameterContainer.Controls[2].RenderControl(@__w);
            parameterContainer.Controls[3].RenderControl(@__w);
            parameterContainer.Controls[4].RenderControl(@__w);
            parameterContainer.Controls[5].RenderControl(@__w);
            parameterContainer.Controls[6].RenderControl(@__w);
            // The script elements are written as raw text after the children, so they appear in
            // the head after all the stylesheets.
            @__w.Write("\r\n    <script type=\"text/javascript\" src=\"");
            // Page.ResolveUrl turns "~" into an application-relative path: with the application at
            // /app, this src becomes /app/scripts/jquery/... . jQuery is written first, and the
            // browser runs these scripts in the order written.
            @__w.Write(this.Page.ResolveUrl("~/scripts/jquery/jquery-2.1.4.min.js"));
            @__w.Write("\"></script>\r\n    <script type=\"text/javascript\" src=\"");
            // The second script follows jQuery, so code in it runs after jQuery has loaded.
            @__w.Write(this.Page.ResolveUrl("~/scripts/altavio.js?rev16382"));
            @__w.Write("\"></script>\r\n    <script type=\"text/javascript\" src=\"");
            // The colour-picker script is written last, and its closing tag ends the head content.
            @__w.Write(this.Page.ResolveUrl("~/scripts/jscolor/jscolor.js?rev16382"));
            @__w.Write("\"></script>\r\n");
        }
        /// <summary>
        /// The script manager is stored in MainScriptManager and given only an ID; all its other
        /// settings remain at their defaults.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.ScriptManager @__BuildControlMainScriptManager() {
            System.Web.UI.ScriptManager @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.ScriptManager)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.ScriptManager))));
            }
            else {
                @__ctrl = new System.Web.UI.ScriptManager();
            }
            this.MainScriptManager = @__ctrl;
            @__ctrl.ID = "MainScriptManager";
            return @__ctrl;
        }

        /// <summary>
        /// Builds the IsPdaMode hidden field and records the page as its TemplateControl.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.HiddenField @__BuildControlIsPdaMode() {




            System.Web.UI.WebControls.HiddenField @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.HiddenField)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.HiddenField))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.HiddenField();
            }
            this.IsPdaMode = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "IsPdaMode";
            // "0" is only the value on the first request. On postback, HiddenField loads the
            // posted value, which replaces this one.
            @__ctrl.Value = "0";
            return @__ctrl;
        }

        /// <summary>
        /// The Titel label is kept in a field, skinned, and given the raw class attribute
        /// "font-20"; its text comes from the TERMINAL resource key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControlTitel() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            this.Titel = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "Titel";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-20");
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "TERMINAL"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// A second label uses the same TERMINAL resource text but has no ID or field. It appears
        /// in bold as the caption of the panel-choice row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control8() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "TERMINAL"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// First cell of the panel-choice row: the caption label wrapped in bold tags carried by
        /// the surrounding literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control7() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The opening and closing bold tags are split across two literals, so the label must
            // stay between them for the markup to nest correctly.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <b>\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control8();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </b>\r\n    "));
            return @__ctrl;
        }

        /// <summary>
        /// The panel list box has Rows = 1 and single selection, so it renders as a one-line
        /// select.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxPanel() {




            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxPanel = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxPanel";
            // A single visible row combined with single selection lets at most one panel be chosen
            // at a time.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            // 260 pixels matches the width of TextBoxDescription, so the two input columns line
            // up.
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(260);
            // With AutoPostBack, changing the selection submits the form immediately. On that
            // postback SelectedIndexChanged fires and ListBoxPanel_SelectedIndexChanged runs.
            @__ctrl.AutoPostBack = true;
            // The handler is attached here when the control is built. Without this line the
            // selection would still post back, but no server code would react to the change.
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxPanel_SelectedIndexChanged);
            return @__ctrl;
        }

        /// <summary>
        /// Builds the select button as a Button user control: it is stored in ButtonSelectPanel and
        /// initialized against the page before its ID and properties are set. It is sized 105 by
        /// 25, labelled from BUTTON_SELECT, and its Click event is wired to
        /// ButtonSelectPanelClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private ASP.usercontrols_button_ascx @__BuildControlButtonSelectPanel() {




            ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new ASP.usercontrols_button_ascx();
            }
            this.ButtonSelectPanel = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((System.Web.UI.Control)(@__ctrl)).ID = "ButtonSelectPanel";
            ((global::UserControls_Button)(@__ctrl)).Width = 105;
            ((global::UserControls_Button)(@__ctrl)).Height = 25;
            ((global::UserControls_Button)(@__ctrl)).Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_SELECT"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.ButtonSelectPanelClicked);
            return @__ctrl;
        }

        /// <summary>
        /// Same construction as the select button, with Color set to "Red" and text from
        /// BUTTON_DELETE. Its Click event is wired to ButtonDeletePanelClicked, so the two buttons
        /// raise separate handlers even though they share one control type.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private ASP.usercontrols_button_ascx @__BuildControlButtonDeletePanel() {




            ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new ASP.usercontrols_button_ascx();
            }
            this.ButtonDeletePanel = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            ((System.Web.UI.Control)(@__ctrl)).ID = "ButtonDeletePanel";
            ((global::UserControls_Button)(@__ctrl)).Color = "Red";
            ((global::UserControls_Button)(@__ctrl)).Width = 105;
            ((global::UserControls_Button)(@__ctrl)).Height = 25;
            ((global::UserControls_Button)(@__ctrl)).Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_DELETE"), System.Globalization.CultureInfo.CurrentCulture);
            ((global::UserControls_Button)(@__ctrl)).Click += new System.EventHandler(this.ButtonDeletePanelClicked);
            return @__ctrl;
        }

        /// <summary>
        /// Second cell of the panel-choice row: the list box, then a div with a 5-pixel margin
        /// holding the select and delete buttons, separated by literal whitespace.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control9() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.WebControls.ListBox @__ctrl1;
            @__ctrl1 = this.@__BuildControlListBoxPanel();
            @__parser.AddParsedSubObject(@__ctrl1);
            // The opening div tag is in this literal and the closing tag is in the last one, so
            // both buttons must be added between them to stay inside the div.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div style=\"margin:5px\">\r\n            "));
            ASP.usercontrols_button_ascx @__ctrl2;
            @__ctrl2 = this.@__BuildControlButtonSelectPanel();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            ASP.usercontrols_button_ascx @__ctrl3;
            @__ctrl3 = this.@__BuildControlButtonDeletePanel();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    "));
            return @__ctrl;
        }

        /// <summary>
        /// Fills the row's cell collection in place rather than returning a control: the caption
        /// cell goes first and the input cell second, which gives the left-to-right order in the
        /// table.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control6(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control7();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control9();
            @__ctrl.Add(@__ctrl2);
        }

        /// <summary>
        /// The panel-choice row is stored in tr_choosepanel. Its inline style display:none hides it
        /// in the browser, but the row stays visible on the server, so it and all its controls are
        /// still rendered into the response.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableRow @__BuildControltr_choosepanel() {
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlTableRow)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTableRow))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlTableRow();
            }
            this.tr_choosepanel = @__ctrl;
            @__ctrl.ID = "tr_choosepanel";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            // The cells are added through the row's Cells collection rather than through
            // IParserAccessor, because a table row holds table cells.
            this.@__BuildControl__control6(@__ctrl.Cells);
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for the description row, with text from the DESCRIPTION resource key. It
        /// has no ID.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control12() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "DESCRIPTION"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Caption cell of the description row, built the same way as the other bold caption cells.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control11() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <b>\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control12();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </b>\r\n    "));
            return @__ctrl;
        }

        /// <summary>
        /// TextBoxDescription sets only its width, so it starts empty on the first request and
        /// keeps the posted text on postback.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDescription() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxDescription = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxDescription";
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(260);
            return @__ctrl;
        }

        /// <summary>
        /// Input cell of the description row, holding the text box between whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control13() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = this.@__BuildControlTextBoxDescription();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }

        /// <summary>
        /// Puts the description caption cell first and its input cell second.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control10(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control11();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control13();
            @__ctrl.Add(@__ctrl2);
        }

        /// <summary>
        /// The description row is stored in tr_description and, like the panel row, starts hidden
        /// by an inline style while still being rendered.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableRow @__BuildControltr_description() {
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlTableRow)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTableRow))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlTableRow();
            }
            this.tr_description = @__ctrl;
            @__ctrl.ID = "tr_description";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            this.@__BuildControl__control10(@__ctrl.Cells);
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for the language row, with text from the LANGUAGE resource key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control16() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "LANGUAGE"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Caption cell of the language row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control15() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <b>\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control16();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </b>\r\n    "));
            return @__ctrl;
        }

        /// <summary>
        /// ListBoxLanguage is a one-line, single-selection list 150 pixels wide. Unlike
        /// ListBoxPanel it has no AutoPostBack or change handler, so a new choice reaches the
        /// server only when another control posts the form.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxLanguage() {




            // No items are added here, so the list renders empty unless items are supplied
            // elsewhere before rendering.
            System.Web.UI.WebControls.ListBox @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxLanguage = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxLanguage";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = System.Web.UI.WebControls.Unit.Pixel(150);
            return @__ctrl;
        }

        /// <summary>
        /// Input cell of the language row, wrapping the list box in whitespace literals.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control17() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            System.Web.UI.WebControls.ListBox @__ctrl1;
            @__ctrl1 = this.@__BuildControlListBoxLanguage();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }

        /// <summary>
        /// Puts the language caption cell first and its input cell second.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControl__control14(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control15();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control17();
            @__ctrl.Add(@__ctrl2);
        }

        /// <summary>
        /// The language row is stored in tr_language and starts hidden in the browser by
        /// display:none.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableRow @__BuildControltr_language() {
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlTableRow)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTableRow))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlTableRow();
            }
            this.tr_language = @__ctrl;
            @__ctrl.ID = "tr_language";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            this.@__BuildControl__control14(@__ctrl.Cells);
            return @__ctrl;
        }

        /// <summary>
        /// Caption label for the scrolling choice, with text from the SCROLLING resource key.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label @__BuildControl__control20() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
            if ((@__serviceProvider != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "SCROLLING"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Bold caption cell for the scrolling choice, built like the other caption cells.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control19() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <b>\r\n            "));
            System.Web.UI.WebControls.Label @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control20();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </b>\r\n    "));
            return @__ctrl;
        }

        /// <summary>
        /// First scrolling option, with Value "0". The Value is the same in every culture while the
        /// Text follows the resource file, so the Value is what identifies the choice on postback.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control23() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "0";
            // The display text comes from CONFIG_PANEL_CHOICE_SCROLLBAR_AND_SCROLLBUTTONS. A null
            // resource value would leave the item with empty text but still with Value "0".
            @__ctrl.Text = System.Convert.ToString(
 base.GetGlobalResourceObject("Resource", "CONFIG_PANEL_CHOICE_SCROLLBAR_AND_SCROLLBUTTONS"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }

        /// <summary>
        /// Second scrolling option, with Value "1" and text from CONFIG_PANEL_CHOICE_SCROLLBAR. The
        /// two values must stay distinct so the posted Value maps to a single option.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.ListItem @__BuildControl__control24() {
            System.Web.UI.WebControls.ListItem @__ctrl = new System.Web.UI.WebControls.ListItem();
            @__ctrl.Value = "1";
            @__ctrl.Text = System.Convert.ToString(
 base.GetGlobalResourceObject("Resource", "CONFIG_PANEL_CHOICE_SCROLLBAR"), System.Globalization.CultureInfo.CurrentCulture);
            return @__ctrl;
        }
    }
}
