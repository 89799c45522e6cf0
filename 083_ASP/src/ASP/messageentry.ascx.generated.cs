/*
 * Builds the fixed control tree for the message entry user control and binds each built control to
 * its field in UserControls_MessageEntry. FrameworkInitialize sets the string resource pointer and
 * then calls __BuildControlTree, which asks __BuildControldivmain for the root div. That method
 * nests the symbol image, title div, message div and button cell among literal table markup. The
 * button cell in turn builds the Delete and Archive buttons and wires their Click events to the
 * base class handlers. The string resource is read once into static fields by the first
 * constructed instance and shared by all later ones.
 */
namespace ASP {
    using System;
    
    
    public class usercontrols_messageentry_ascx : global::UserControls_MessageEntry {
        /// <summary>
        /// Static, so it is shared by every instance of this type; it stays false until the first
        /// constructor has read the string resource.
        /// </summary>
        private static bool @__initialized;
        /// <summary>
        /// Holds the result of ReadStringResource, which FrameworkInitialize passes to
        /// SetStringResourcePointer for every instance.
        /// </summary>
        private static object @__stringResource;
        [System.Diagnostics.DebuggerNonUserCode]
        public usercontrols_messageentry_ascx() {
            // Only the first construction reads the resource; later instances find the flag set
            // and reuse the stored object.
            if ((global::ASP.usercontrols_messageentry_ascx.@__initialized == false)) {
                global::ASP.usercontrols_messageentry_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_messageentry_ascx.@__initialized = true;
            }
            this.AppRelativeVirtualPath = "~/UserControls/MessageEntry.ascx";
        }
        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.HtmlControls.HtmlImage @__BuildControlsymbol() {
            global::System.Web.UI.HtmlControls.HtmlImage @__ctrl;
            // When WebObjectActivator is set, the image is obtained from its GetService and cast
            // to HtmlImage; otherwise it is created directly with new.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.HtmlControls.HtmlImage)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.HtmlControls.HtmlImage))));
            }
            else {
                @__ctrl = new global::System.Web.UI.HtmlControls.HtmlImage();
            }
            // The field is assigned before any property is set, so the base class code (Page_Load,
            // ProcessAttachment) reaches this same instance when it sets Src.
            this.symbol = @__ctrl;
            @__ctrl.ID = "symbol";
            @__ctrl.Alt = "";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivtitle() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            // Plain div controls are always constructed with new, without going through
            // WebObjectActivator, using the tag name "div".
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl(@"div");
            this.divtitle = @__ctrl;
            @__ctrl.ID = "divtitle";
            // Only the title keeps this inline style; the base Page_Load replaces the style
            // attributes of divmessage and divmain but never touches divtitle's.
            @__ctrl.Attributes["style"] = "margin-bottom:5px;font-size:12px;color:Gray";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivmessage() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl(@"div");
            // Left empty here; the base Page_Load fills its InnerHtml with the encoded message
            // text, and ProcessAttachment later appends to it.
            this.divmessage = @__ctrl;
            @__ctrl.ID = "divmessage";
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCode]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonDelete() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonDelete = @__ctrl;
            // The nested button control is attached to the current page before its ID and
            // appearance properties are assigned.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDelete";
            @__ctrl.Color = "Red";
            @__ctrl.TextSize = "10";
            @__ctrl.Width = 60;
            @__ctrl.Height = 25;
            // The caption comes from the global resource class "Resource" and is converted with
            // the current culture; Convert.ToString turns a null resource into an empty string.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_DELETE"), System.Globalization.CultureInfo.CurrentCulture);
            // Clicking this button runs ButtonDeleteClicked in UserControls_MessageEntry.
            @__ctrl.Click += this.ButtonDeleteClicked;
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCode]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonArchive() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonArchive = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonArchive";
            @__ctrl.Color = "999999";
            @__ctrl.TextSize = "10";
            @__ctrl.Width = 60;
            @__ctrl.Height = 25;
            // The resource key is spelled BUTTON_ARCHIEVE and must match that entry in the
            // resource file exactly.
            @__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_ARCHIEVE"), System.Globalization.CultureInfo.CurrentCulture);
            // Clicking this button runs ButtonArchiveClicked, which moves the message file into
            // the archive folder.
            @__ctrl.Click += this.ButtonArchiveClicked;
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControltdbuttons() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell(@"td");
            this.tdbuttons = @__ctrl;
            @__ctrl.Align = "right";
            @__ctrl.ID = "tdbuttons";
            // Children are added through IParserAccessor in the order they should render, with
            // whitespace literals between them.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_button_ascx @__ctrl1;
            // Delete is added before Archive; for archived messages the base Page_Load removes
            // ButtonArchive from this cell's Controls, leaving Delete alone.
            @__ctrl1 = this.@__BuildControlButtonDelete();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::ASP.usercontrols_button_ascx @__ctrl2;
            @__ctrl2 = this.@__BuildControlButtonArchive();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCode]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivmain() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl(@"div");
            this.divmain = @__ctrl;
            @__ctrl.ID = "divmain";
            @__ctrl.Attributes["style"] = "position:relative";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // This literal opens a table, row and cell that are only closed by later literals.
            // Every AddParsedSubObject call in this method must keep its order, or the server
            // controls would render outside their cells and the markup would be malformed.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <table>\r\n        <tr>\r\n            <td valign=\"top\">\r\n                <nobr>"));
            global::System.Web.UI.HtmlControls.HtmlImage @__ctrl2;
            @__ctrl2 = this.@__BuildControlsymbol();
            @__parser.AddParsedSubObject(@__ctrl2);
            // Closes the symbol cell and opens the wide cell that holds the title div above the
            // message div.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("&nbsp;&nbsp;</nobr>\r\n            </td>\r\n            <td width=\"100%\">\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3;
            @__ctrl3 = this.@__BuildControldivtitle();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl4;
            @__ctrl4 = this.@__BuildControldivmessage();
            @__parser.AddParsedSubObject(@__ctrl4);
            // Ends the first row and starts a second row with an empty cell, so the button cell
            // lines up under the title and message column.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            </td>\r\n        </tr>\r\n        <tr>\r\n            <td></td>\r\n            "));
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl5;
            @__ctrl5 = this.@__BuildControltdbuttons();
            @__parser.AddParsedSubObject(@__ctrl5);
            // Closes the second row and the table opened by the first literal.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </tr>\r\n    </table>\r\n"));
            return @__ctrl;
        }
        [System.Diagnostics.DebuggerNonUserCode]
        private void @__BuildControlTree(global::ASP.usercontrols_messageentry_ascx @__ctrl) {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            @__ctrl1 = this.@__BuildControldivmain();
            // The root div is added to the user control itself, which is passed in as the
            // parameter, followed by a trailing newline literal.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
        }
        [System.Diagnostics.DebuggerNonUserCode]
        protected override void FrameworkInitialize() {
            // The base initialization runs first, then the string resource pointer is set, and
            // only after that is the tree built, so literal content can be resolved against the
            // resource.
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.usercontrols_messageentry_ascx.@__stringResource, 0);
            this.@__BuildControlTree(this);
        }
    }
}
