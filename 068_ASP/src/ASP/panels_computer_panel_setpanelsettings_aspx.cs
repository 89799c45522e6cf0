/*
 * Builds the server-side control tree for a panel-settings page and serves it as an HTTP handler.
 * The page contains a head with a title, a stylesheet link and a script reference, and a form with
 * a title div and a content div. The content div holds text boxes, check boxes, a file upload, a
 * link validator and several button user controls. Each builder method creates one control, stores
 * it in the matching field inherited from the base class, sets its markup attributes and wires its
 * Click event to a base-class handler. FrameworkInitialize drives the build, and the constructor
 * prepares the static string resource and file-dependency list that it uses.
 */
namespace ASP {
    using System;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Configuration;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Diagnostics;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    
    
    /// <summary>
    /// panels_computer_panel_setpanelsettings_aspx 的类
    /// </summary>
    public class panels_computer_panel_setpanelsettings_aspx : global::Panels_Computer_Panel_SetPanelSettings, System.Web.IHttpHandler {
        
        /// <summary>
        /// Guards the one-time setup in the constructor; it is static, so it is shared by every
        /// instance of this page type, and once true no later instance reloads the string resource
        /// or dependencies.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Holds the page's string resource, loaded once in the constructor and later handed to
        /// SetStringResourcePointer so that resource-based literal controls can read their text
        /// from it.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Holds the wrapped file-dependency list, built once and attached to each page instance in
        /// FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;
        
        /// <summary>
        /// 类的构造函数
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public panels_computer_panel_setpanelsettings_aspx() {
            // Sets the page's virtual path on every instance, then does the shared setup only for
            // the first instance that finds the static flag false.
            string[] fileDependencies;
            this.AppRelativeVirtualPath = "~/Panels/Computer/Panel/SetPanelSettings.aspx";
            if ((global::ASP.panels_computer_panel_setpanelsettings_aspx.@__initialized == false)) {
                // Must run before FrameworkInitialize, which passes this resource to
                // SetStringResourcePointer; the control tree reads one literal block from it.
                global::ASP.panels_computer_panel_setpanelsettings_aspx.@__stringResource = this.ReadStringResource();
                // Lists the page itself, the button user control, the round-button user control
                // and the grid master file as the files this page depends on.
                fileDependencies = new string[] {
                        "~/Panels/Computer/Panel/SetPanelSettings.aspx",
                        "~/UserControls/Button.ascx",
                        "~/Grid/Grid.Master",
                        "~/UserControls/ButtonRound.ascx"};
                // Converts the virtual paths into the wrapped form that AddWrappedFileDependencies
                // expects in FrameworkInitialize.
                global::ASP.panels_computer_panel_setpanelsettings_aspx.@__fileDependencies = this.GetWrappedFileDependencies(fileDependencies);
                // Set last, after both statics are assigned, so the flag is only true once the
                // resource and the dependency list are both in place.
                global::ASP.panels_computer_panel_setpanelsettings_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// __BuildControl__control12 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlHead @__BuildControl__control12() {
            // Builds the page head; its two child controls must be added in this order because the
            // custom render method reads them back by index.
            global::System.Web.UI.HtmlControls.HtmlHead @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlHead();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            global::System.Web.UI.HtmlControls.HtmlTitle @__ctrl1;
            // The title becomes child 0 of the head, which the render delegate renders first.
            @__ctrl1 = this.@__BuildControl__control13();
            @__parser.AddParsedSubObject(@__ctrl1);
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl2;
            // The stylesheet link becomes child 1 of the head, which the render delegate renders
            // after the meta and script tags.
            @__ctrl2 = this.@__BuildControl__control15();
            @__parser.AddParsedSubObject(@__ctrl2);
            // Replaces the head's default child rendering with a method that writes raw markup
            // between the two parsed children.
            global::System.Web.UI.RenderMethod @__renderMethod = new global::System.Web.UI.RenderMethod(this.@__Render__control12);
            @__ctrl.SetRenderMethodDelegate(@__renderMethod);
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control13 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlTitle @__BuildControl__control13() {
            global::System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTitle();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The title text matches the text placed in the title div inside the form.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("Set panel settings"));
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control15 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlLink @__BuildControl__control15() {
            global::System.Web.UI.HtmlControls.HtmlLink @__ctrl;
            #line 12 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Creates the link to the site stylesheet and exposes it through the AltaVioStyleSheet
            // field so the base class can reach it.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlLink();

            #line default
            #line hidden
            this.AltaVioStyleSheet = @__ctrl;
            #line 12 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "AltaVioStyleSheet";

            #line default
            #line hidden
            #line 12 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "stylesheet");

            #line default
            #line hidden
            #line 12 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");

            #line default
            #line hidden
            #line 12 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // The href is app-relative; the HtmlLink control resolves the leading tilde to the
            // application root when it renders.
            @__ctrl.Href = "~/StyleSheet/StyleSheet.css";

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __Render__control12 控件的呈现方法
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__Render__control12(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            // Renders the title first, relying on control13 having been added as child 0 in the
            // head builder.
            parameterContainer.Controls[0].RenderControl(@__w);
            // Writes a content-type meta tag and the start of a script tag as literal text, so
            // these are not controls and cannot be changed from server code.
            @__w.Write("\r\n    <meta http-equiv=\"content-type\" content=\"text/html; charset=UTF8\">\r\n    " +
                    "<script type =\"text/javascript\" src=\"");
            // Resolves the app-relative script path at render time, so the script URL stays
            // correct whatever virtual directory the application runs under.
            @__w.Write(this.Page.ResolveUrl("~/Panels/Computer/Panel/SetPanelSettings.js"));
            @__w.Write("\"></script>\r\n    ");
            // Renders the stylesheet link last; if the head builder's child order changes, indexes
            // 0 and 1 here must change with it.
            parameterContainer.Controls[1].RenderControl(@__w);
        }
        
        /// <summary>
        /// __BuildControl__control16 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control16() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // Builds the content div, which holds every input on the page in the order the browser
            // shows them, with literal markup between the controls.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");

            #line 17 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Stores the div in the content field so base-class code can reach the whole settings
            // area.
            this.content = @__ctrl;

            #line default
            #line hidden
            #line 17 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "content";

            #line default
            #line hidden
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Literal whitespace and line-break markup is kept as LiteralControl children, so the
            // rendered HTML keeps the same layout as the markup source.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1;
            // The panel-name box comes first, followed by a line break and the description box.
            @__ctrl1 = this.@__BuildControl__control18();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("<br />\r\n    "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control19();
            @__parser.AddParsedSubObject(@__ctrl2);
            // Opens the Settings section; the three check boxes that follow each precede their
            // label text, Visible, Disable for PDA's and Disable for PC's.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
    <br />

    <p>
        <h3>Settings</h3>

        <p>
        </p>

        <p>
            "));
            global::System.Web.UI.HtmlControls.HtmlInputCheckBox @__ctrl3;
            // The Visible check box; its checked state is read and written through the
            // CheckBoxVisible field.
            @__ctrl3 = this.@__BuildControl__control20();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
            Visible
        </p>

        <p>
            "));
            global::System.Web.UI.HtmlControls.HtmlInputCheckBox @__ctrl4;
            // The PDA check box, followed by its label text.
            @__ctrl4 = this.@__BuildControl__control21();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
            Disable for PDA's
        </p>

        <p>
            "));
            global::System.Web.UI.HtmlControls.HtmlInputCheckBox @__ctrl5;
            // The PC check box; its builder is numbered 24 but it is placed third, so builder
            // order and on-page order differ.
            @__ctrl5 = this.@__BuildControl__control24();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
            Disable for PC's
        </p>

        <p>
            Refresh in
            "));
            global::System.Web.UI.WebControls.TextBox @__ctrl6;
            // The automatic refresh interval box sits inside the sentence Refresh in ...
            // milliseconds.
            @__ctrl6 = this.@__BuildControl__control23();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            milliseconds\r\n        </p>\r\n\r\n        <p>\r\n            Refresh\r\n            "));
            global::System.Web.UI.WebControls.TextBox @__ctrl7;
            // The click-refresh count box sits inside the sentence Refresh ... times on click,
            // each ... .
            @__ctrl7 = this.@__BuildControl__control27();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("times on click,\r\n            each\r\n            "));
            global::System.Web.UI.WebControls.TextBox @__ctrl8;
            // The interval between click refreshes follows the count box in the same sentence.
            @__ctrl8 = this.@__BuildControl__control22();
            @__parser.AddParsedSubObject(@__ctrl8);
            // Unlike the other literals, this block of markup is read from the page string
            // resource rather than held as an inline string, so it depends on
            // SetStringResourcePointer having run before the tree is built.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(401, 488, false));
            global::System.Web.UI.WebControls.TextBox @__ctrl9;
            // The grid move size box, which the following literal labels with X for.
            @__ctrl9 = this.@__BuildControl__control25();
            @__parser.AddParsedSubObject(@__ctrl9);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            X for\r\n            "));
            global::System.Web.UI.WebControls.TextBox @__ctrl10;
            // The grid resize size box, followed by the px move label and the Background Picture
            // section heading.
            @__ctrl10 = this.@__BuildControl__control26();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
            px move<br />
        </p>

        <p>
            <h3>Background Picture</h3>
            Current background
            <br>
            <br>
        </p>
        <p>
            Link
            <br>
            "));
            global::System.Web.UI.WebControls.FileUpload @__ctrl11;
            // The file picker for a background picture, placed under the Link label.
            @__ctrl11 = this.@__BuildControl__control30();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::System.Web.UI.WebControls.Button @__ctrl12;
            // The upload button next to the file picker; its Click posts back to the base-class
            // upload handler.
            @__ctrl12 = this.@__BuildControl__control31();
            @__parser.AddParsedSubObject(@__ctrl12);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            global::ASP.usercontrols_button_ascx @__ctrl13;
            // The button that deletes existing background files, set up with a browser
            // confirmation prompt.
            @__ctrl13 = this.@__BuildControl__usercontrols_button_ascx33();
            @__parser.AddParsedSubObject(@__ctrl13);
            // Static help text about relative links and an external picture link, written as a
            // literal so it is not changed on the server.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
        </p>
        <p>
            If you give only a link like ""Grid/test.jpg"" will be located relative to the start of url
            <br />
            <br />
            For picking a picture you need to URL from other sites like
            <br />
            <a href=""https://l.instagram.com/?u=https%3A%2F%2Fwww.pexels.com%2Fsearch%2Fdrum%2520set%2F%3Ffbclid%3DIwAR3YfGpw1ciZtrD-yrxCnf0EgH8cZGEwsRYCB0TLbUSy5Skg8J-yQwmip8o&amp;e=AT3unGsfQBO4wORmr83Ee1WDfT-eS7f8Nnp9KfHm4EaEBXzJ6GGnh7VwbfaU82FF1gReMj9p5Bdqv9D_YvR1-klN" +
                    @"HBc5E5kYDQNl6ZVw2EW-cPdqYTA34exQBKJo0GSB9I7ssyPZhnDAugvobii92qmyyY-uwwTQkWRbAu0i4LjWAj9Dyhcf5f_Zt3n7a09-tAwuB5agAFiKf6YduZ3Okw"">https://www.pexels.com</a>
        </p>
        "));
            global::System.Web.UI.WebControls.RegularExpressionValidator @__ctrl14;
            // The validator is added before the link text box it checks; the pairing is by
            // ControlToValidate ID, not by position in the tree.
            @__ctrl14 = this.@__BuildControl__control36();
            @__parser.AddParsedSubObject(@__ctrl14);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            global::System.Web.UI.WebControls.TextBox @__ctrl15;
            // The link text box that holds the background picture path.
            @__ctrl15 = this.@__BuildControl__control37();
            @__parser.AddParsedSubObject(@__ctrl15);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("<br />\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl16;
            // The delete-panel button closes the Background Picture paragraph.
            @__ctrl16 = this.@__BuildControl__usercontrols_button_ascx38();
            @__parser.AddParsedSubObject(@__ctrl16);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
    </p>
    <p>
        <h3>Buttons</h3>

        <p class=""bricks-button-group-round"">
            "));
            global::ASP.usercontrols_button_ascx @__ctrl17;
            // The Back button sits alone in the round button group under the Buttons heading.
            @__ctrl17 = this.@__BuildControl__usercontrols_button_ascx40();
            @__parser.AddParsedSubObject(@__ctrl17);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        </p>\r\n    </p>\r\n    <p>\r\n        "));
            global::ASP.usercontrols_button_ascx @__ctrl18;
            // The Save button sits in its own paragraph after the button group, followed by
            // trailing line breaks.
            @__ctrl18 = this.@__BuildControl__usercontrols_button_ascx44();
            @__parser.AddParsedSubObject(@__ctrl18);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
    </p>
    <br />
    <br />
    <br />
    <br />
    <br />
    <br />
    <br />
"));
            // The div is returned fully populated; the form builder adds it after the title div.
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control18 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl__control18() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            #line 44 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();

            #line default
            #line hidden
            // The field is assigned before any properties are set, so the base class sees the same
            // instance the page renders.
            this.TextBoxPanelName = @__ctrl;
            #line 44 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Applies any theme skin for the page before the ID and explicit properties are set,
            // so the values set below take precedence over the skin.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line 44 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "TextBoxPanelName";

            #line default
            #line hidden
            #line 44 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // A fixed 300-pixel width, the same as the description box, so the two boxes line up.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(300D, global::System.Web.UI.WebControls.UnitType.Pixel);

            #line default
            #line hidden
            #line 44 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // The panel name is shown but not editable in the browser; the placeholder Logon only
            // appears while the box is empty.
            @__ctrl.ReadOnly = true;

            #line default
            #line hidden
            #line 44 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("placeholder", "Logon");

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control19 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl__control19() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            #line 46 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();

            #line default
            #line hidden
            // The description box has the same width as the name box but is editable.
            this.TextBoxDescription = @__ctrl;
            #line 46 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line 46 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "TextBoxDescription";

            #line default
            #line hidden
            #line 46 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // 300 pixels wide, matching the panel-name box above it.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(300D, global::System.Web.UI.WebControls.UnitType.Pixel);

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control20 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlInputCheckBox @__BuildControl__control20() {
            global::System.Web.UI.HtmlControls.HtmlInputCheckBox @__ctrl;
            #line 54 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlInputCheckBox();

            #line default
            #line hidden
            // HtmlInputCheckBox controls get no skin call, unlike the web controls on this page;
            // only the type attribute and the ID are set.
            this.CheckBoxVisible = @__ctrl;
            #line 54 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "checkbox");

            #line default
            #line hidden
            #line 54 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // The ID must stay unique in the form because it also drives the name posted back with
            // the check box state.
            @__ctrl.ID = "CheckBoxVisible";

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control21 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlInputCheckBox @__BuildControl__control21() {
            global::System.Web.UI.HtmlControls.HtmlInputCheckBox @__ctrl;
            #line 58 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlInputCheckBox();

            #line default
            #line hidden
            // Same pattern as the Visible check box, exposed through CheckBoxDisableForPDA.
            this.CheckBoxDisableForPDA = @__ctrl;
            #line 58 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "checkbox");

            #line default
            #line hidden
            #line 58 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "CheckBoxDisableForPDA";

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control24 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlInputCheckBox @__BuildControl__control24() {
            global::System.Web.UI.HtmlControls.HtmlInputCheckBox @__ctrl;
            #line 62 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlInputCheckBox();

            #line default
            #line hidden
            // Same pattern again, exposed through CheckBoxDisableForPC.
            this.CheckBoxDisableForPC = @__ctrl;
            #line 62 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "checkbox");

            #line default
            #line hidden
            #line 62 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "CheckBoxDisableForPC";

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control23 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl__control23() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            #line 69 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();

            #line default
            #line hidden
            // The refresh interval text box; its value is plain text, and nothing in this builder
            // limits it to numbers.
            this.TextBoxRefreshInMs = @__ctrl;
            #line 69 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line 69 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "TextBoxRefreshInMs";

            #line default
            #line hidden
            #line 69 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // 40 pixels wide, the same as the click-refresh interval box, so room is left for a
            // few digits of milliseconds.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(40D, global::System.Web.UI.WebControls.UnitType.Pixel);

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control27 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl__control27() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            #line 74 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();

            #line default
            #line hidden
            // The field name is used exactly as spelled here, so base-class code must refer to
            // TextBoxNumerOfClickRefreshs.
            this.TextBoxNumerOfClickRefreshs = @__ctrl;
            #line 74 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line 74 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "TextBoxNumerOfClickRefreshs";

            #line default
            #line hidden
            #line 74 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Only 20 pixels wide, the same as the two grid size boxes, sized for a short count.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(20D, global::System.Web.UI.WebControls.UnitType.Pixel);

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control22 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl__control22() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            #line 76 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();

            #line default
            #line hidden
            // The interval between click refreshes, set up the same way as the automatic refresh
            // box.
            this.TextBoxClickRefreshInMs = @__ctrl;
            #line 76 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line 76 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "TextBoxClickRefreshInMs";

            #line default
            #line hidden
            #line 76 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(40D, global::System.Web.UI.WebControls.UnitType.Pixel);

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control25 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl__control25() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            #line 82 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();

            #line default
            #line hidden
            // The grid move size box, set up like the other numeric boxes with a 20-pixel width.
            this.TextBoxGridSizeMove = @__ctrl;
            #line 82 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line 82 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "TextBoxGridSizeMove";

            #line default
            #line hidden
            #line 82 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(20D, global::System.Web.UI.WebControls.UnitType.Pixel);

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control26 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl__control26() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            #line 86 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();

            #line default
            #line hidden
            // The grid resize size box, set up the same way as the move box.
            this.TextBoxGridSizeResize = @__ctrl;
            #line 86 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line 86 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "TextBoxGridSizeResize";

            #line default
            #line hidden
            #line 86 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(20D, global::System.Web.UI.WebControls.UnitType.Pixel);

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control30 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.FileUpload @__BuildControl__control30() {
            global::System.Web.UI.WebControls.FileUpload @__ctrl;
            #line 92 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::System.Web.UI.WebControls.FileUpload();

            #line default
            #line hidden
            // The upload control is stored in the FileUpload field, which the upload click handler
            // can read from.
            this.FileUpload = @__ctrl;
            #line 92 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // The skin is applied first, so the accept attribute set below is still added
            // afterwards.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line 92 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "FileUpload";

            #line default
            #line hidden
            #line 92 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("accept", ".jpg");

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control31 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.Button @__BuildControl__control31() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            #line 93 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::System.Web.UI.WebControls.Button();

            #line default
            #line hidden
            // The upload button is a standard web control, unlike the other buttons on the page,
            // which are user controls.
            this.ButtonUploadFile = @__ctrl;
            #line 93 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line 93 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "ButtonUploadFile";

            #line default
            #line hidden
            #line 93 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Text = "Upload File";

            #line default
            #line hidden
            #line 93 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(105D, global::System.Web.UI.WebControls.UnitType.Pixel);

            #line default
            #line hidden
            #line 93 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Height = new global::System.Web.UI.WebControls.Unit(25D, global::System.Web.UI.WebControls.UnitType.Pixel);

            #line default
            #line hidden
            #line 93 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "bricks-button-upload stylesheet");

            #line default
            #line hidden
            #line 93 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Wires the postback click to ButtonUploadClicked, so pressing this button on a
            // postback runs that handler during event processing.
            @__ctrl.Click += new System.EventHandler(this.ButtonUploadClicked);

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__usercontrols_button_ascx33 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::ASP.usercontrols_button_ascx @__BuildControl__usercontrols_button_ascx33() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            #line 95 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::ASP.usercontrols_button_ascx();

            #line default
            #line hidden
            // The first of four button user controls; each is stored in its field before it is
            // initialized.
            this.ButtonDeleteExistingFiles = @__ctrl;
            #line 95 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Hooks the user control to this page before its properties are set, which user
            // controls created in code need before they take part in the page's lifecycle.
            @__ctrl.InitializeAsUserControl(this.Page);
            #line 95 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "ButtonDeleteExistingFiles";

            #line default
            #line hidden
            #line 95 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Text = "Delete existing files";

            #line default
            #line hidden
            #line 95 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Width and Height are plain integers here, unlike the Unit values on the web
            // controls, because they are properties of the user control.
            @__ctrl.Width = 105;

            #line default
            #line hidden
            #line 95 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // TextSize is passed as the string 10, so its unit and meaning come from the user
            // control.
            @__ctrl.TextSize = "10";

            #line default
            #line hidden
            #line 95 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Height = 25;

            #line default
            #line hidden
            #line 95 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // The client script returns the result of confirm, so answering Cancel yields false,
            // while OK yields true.
            @__ctrl.OnClientClick = "return confirm(\'Sure?\')";

            #line default
            #line hidden
            #line 95 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Wires the user control's Click event to the base-class handler that deletes existing
            // files.
            @__ctrl.Click += new System.EventHandler(this.ButtonDeleteExistingFilesClicked);

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control36 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.RegularExpressionValidator @__BuildControl__control36() {
            global::System.Web.UI.WebControls.RegularExpressionValidator @__ctrl;
            #line 97 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::System.Web.UI.WebControls.RegularExpressionValidator();

            #line default
            #line hidden
            // The validator checks the link text box and shows its message when the value does not
            // match the expression.
            this.RegularExpressionValidator1 = @__ctrl;
            #line 97 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line 97 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "RegularExpressionValidator1";

            #line default
            #line hidden
            #line 97 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ErrorMessage = "Not a legal filename";

            #line default
            #line hidden
            #line 97 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Accepts letters, digits, underscore, slash and hyphen, optionally followed by a dot
            // and jpg in any letter case; for example Grid/test.jpg matches, while my file.jpg
            // fails on the space and test.png fails because only the jpg extension is allowed
            // after a dot.
            @__ctrl.ValidationExpression = "^[a-zA-Z_0-9/\\-]*(\\.([j,J][p,P][g,G]))?$";

            #line default
            #line hidden
            #line 97 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Matches the ID given to the link text box, so renaming that box requires changing
            // this value too.
            @__ctrl.ControlToValidate = "TextBoxLink";

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control37 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.TextBox @__BuildControl__control37() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            #line 99 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();

            #line default
            #line hidden
            // The link text box is stored in TextBoxLink, the control the validator above refers
            // to by ID.
            this.TextBoxLink = @__ctrl;
            #line 99 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line 99 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "TextBoxLink";

            #line default
            #line hidden
            #line 99 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Stretches to the full width of its container, unlike the fixed-pixel boxes above it.
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(100D, global::System.Web.UI.WebControls.UnitType.Percentage);

            #line default
            #line hidden
            #line 99 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // The link is shown read-only, so the user sees the path but cannot type into it in
            // the browser.
            @__ctrl.ReadOnly = true;

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__usercontrols_button_ascx38 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::ASP.usercontrols_button_ascx @__BuildControl__usercontrols_button_ascx38() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            #line 101 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::ASP.usercontrols_button_ascx();

            #line default
            #line hidden
            // The delete-panel button, set up like the other button user controls but in red with
            // a confirmation prompt.
            this.ButtonDelete = @__ctrl;
            #line 101 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.InitializeAsUserControl(this.Page);
            #line 101 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "ButtonDelete";

            #line default
            #line hidden
            #line 101 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Text = "Delete Panel";

            #line default
            #line hidden
            #line 101 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Width = 105;

            #line default
            #line hidden
            #line 101 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Height = 30;

            #line default
            #line hidden
            #line 101 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Color is given as a name string, which the user control interprets; Save uses Green
            // in the same way.
            @__ctrl.Color = "Red";

            #line default
            #line hidden
            #line 101 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // The prompt warns that deleting the panel may break the layout before the postback is
            // sent.
            @__ctrl.OnClientClick = "return confirm(\'This may break the layout. Are you sure to delete the panel?\')";

            #line default
            #line hidden
            #line 101 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Runs ButtonDeleteClicked on the server when the delete button posts back.
            @__ctrl.Click += new System.EventHandler(this.ButtonDeleteClicked);

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__usercontrols_button_ascx40 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::ASP.usercontrols_button_ascx @__BuildControl__usercontrols_button_ascx40() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            #line 106 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::ASP.usercontrols_button_ascx();

            #line default
            #line hidden
            // The Back button has no client-side confirmation, so a click posts straight back to
            // its handler.
            this.ButtonBack = @__ctrl;
            #line 106 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.InitializeAsUserControl(this.Page);
            #line 106 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "ButtonBack";

            #line default
            #line hidden
            #line 106 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Text = "Back";

            #line default
            #line hidden
            #line 106 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Width = 105;

            #line default
            #line hidden
            #line 106 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Height = 30;

            #line default
            #line hidden
            #line 106 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Wires Back to ButtonBackClicked in the base class.
            @__ctrl.Click += new System.EventHandler(this.ButtonBackClicked);

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__usercontrols_button_ascx44 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::ASP.usercontrols_button_ascx @__BuildControl__usercontrols_button_ascx44() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            #line 107 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl = new global::ASP.usercontrols_button_ascx();

            #line default
            #line hidden
            // The Save button that posts the settings form back to the server.
            this.ButtonSave = @__ctrl;
            #line 107 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.InitializeAsUserControl(this.Page);
            #line 107 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "ButtonSave";

            #line default
            #line hidden
            #line 107 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Text = "Save";

            #line default
            #line hidden
            #line 107 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Save is shown in green, in contrast to the red delete button.
            @__ctrl.Color = "Green";

            #line default
            #line hidden
            #line 107 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Width = 105;

            #line default
            #line hidden
            #line 107 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.Height = 30;

            #line default
            #line hidden
            #line 107 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Runs ButtonSaveClicked, which receives the posted values of every text box and check
            // box in the content div.
            @__ctrl.Click += new System.EventHandler(this.ButtonSaveClicked);

            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control11 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlForm @__BuildControl__control11() {
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            // Builds the server form that wraps both divs; every input and button on the page sits
            // inside it, so they all post back together.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlForm();

            #line 12 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Stored in the form field so base-class code can reach the form directly.
            this.form = @__ctrl;

            #line default
            #line hidden
            #line 12 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "form";

            #line default
            #line hidden
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            // The title div is added before the content div, so it renders above the settings.
            @__ctrl1 = this.@__BuildControl__control17();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
            // The content div is added second and holds all of the inputs.
            @__ctrl2 = this.@__BuildControl__control16();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControl__control17 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control17() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");

            #line 15 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            // Assigns the title field without a this prefix; it still refers to the inherited
            // field.
            title = @__ctrl;

            #line default
            #line hidden
            #line 15 "..\..\Panels\Computer\Panel\SetPanelSettings.aspx"
            @__ctrl.ID = "title";

            #line default
            #line hidden
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Repeats the head title text as visible page text.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("Set panel settings"));
            return @__ctrl;
        }
        
        /// <summary>
        /// __BuildControltree 控件的构建方法
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void __BuildControltree(global::ASP.panels_computer_panel_setpanelsettings_aspx @__ctrl) {
            // Applies culture settings before any control is built, so controls created afterwards
            // see the chosen culture.
            this.InitializeCulture();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The top-level tree is a literal line break, the head, another line break, the form
            // and a final line break, all added to the page itself.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.HtmlControls.HtmlHead @__ctrl1;
            // The head is built first; its render delegate depends on the child order set in
            // control12.
            @__ctrl1 = this.@__BuildControl__control12();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl2;
            // The form is built second and pulls in the title and content divs.
            @__ctrl2 = this.@__BuildControl__control11();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
        }
        
        /// <summary>
        /// FrameworkInitialize 方法对象生成的运行时替换。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        protected override void FrameworkInitialize() {
            // Runs the base page setup first, before any page-specific work.
            base.FrameworkInitialize();
            // Points the page at the shared string resource before the tree is built, because the
            // content div reads one literal block from it.
            this.SetStringResourcePointer(global::ASP.panels_computer_panel_setpanelsettings_aspx.@__stringResource, 0);
            // Builds the whole control tree onto this page instance, which assigns every control
            // field the base class uses.
            this.__BuildControltree(this);
            // Attaches the dependency list prepared in the constructor, which covers the page, the
            // two user controls and the master file.
            this.AddWrappedFileDependencies(global::ASP.panels_computer_panel_setpanelsettings_aspx.@__fileDependencies);
            // Turns on request validation, so posted form values, query strings and cookies are
            // checked for markup when they are read.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// GetTypeHashCode 方法返回此对象生成的散列代码。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override int GetTypeHashCode() {
            // Returns a fixed constant for this page type, the same on every call and for every
            // instance.
            return 255637521;
        }
        
        /// <summary>
        /// ProcessRequest 方法对象生成的运行时替换。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override void ProcessRequest(System.Web.HttpContext context) {
            // Hands the request straight to the base page, which runs the full page lifecycle,
            // including FrameworkInitialize and the button click handlers.
            base.ProcessRequest(context);
        }
    }
}
