/*
 * Builds the child controls of the keypad user control and decides how they render. The
 * constructor sets the control's virtual path. FrameworkInitialize then calls BuildControlTree,
 * which asks BuildControlKeyPad for the KeyPad container. BuildControlKeyPad fills that container
 * with DivInnerInfo, KeyPadValue and KeyPadTextBox, with literal text between them, and stores
 * each one in the protected field inherited from UserControls_Keypad. BuildControlTree also
 * installs RenderControlTree, which renders that container and then writes script-like text around
 * the text box's client ID.
 */
namespace ASP {
    
    public class usercontrols_keypad_ascx : global::UserControls_Keypad {
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public usercontrols_keypad_ascx() {
            // Like every ID, tag name and literal below, the path comes from the shared string
            // table rather than an inline string.
            this.AppRelativeVirtualPath = StringResources.StringLookup.hydkBVKUwe(11238);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl BuildControlDivInnerInfo() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl(StringResources.StringLookup.hydkBVKUwe(11294));
            // Storing the element in the inherited field is what lets the base class's
            // InitializeKeypad and BuildKeypad reach it; without it those fields stay null and
            // Page_Load throws.
            this.@DivInnerInfo = @__ctrl;
            @__ctrl.ID = StringResources.StringLookup.hydkBVKUwe(11304);
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(StringResources.StringLookup.hydkBVKUwe(11332), StringResources.StringLookup.hydkBVKUwe(11346));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.HiddenField BuildControlKeyPadValue() {
            global::System.Web.UI.WebControls.HiddenField @__ctrl = new global::System.Web.UI.WebControls.HiddenField();
            this.@KeyPadValue = @__ctrl;
            @__ctrl.ID = StringResources.StringLookup.hydkBVKUwe(11374);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox BuildControlKeyPadTextBox() {
            global::System.Web.UI.WebControls.TextBox @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.@KeyPadTextBox = @__ctrl;
            // The page's stylesheet skin is applied as soon as the text box is created, before its
            // ID is set.
            @__ctrl.ApplyStyleSheetSkin(((global::System.Web.UI.Page)(this.Page)));
            @__ctrl.ID = StringResources.StringLookup.hydkBVKUwe(11400);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl BuildControlKeyPad() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl(StringResources.StringLookup.hydkBVKUwe(11430));
            this.@KeyPad = @__ctrl;
            @__ctrl.ID = StringResources.StringLookup.hydkBVKUwe(11440);
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // The order of these calls fixes the child order: literal, DivInnerInfo, literal,
            // KeyPadValue, literal, KeyPadTextBox, literal. Button cells that BuildKeypad adds
            // later come after the last literal.
            @__parser.AddParsedSubObject(((global::System.Web.UI.Control)(new global::System.Web.UI.LiteralControl(StringResources.StringLookup.hydkBVKUwe(11456)))));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.BuildControlDivInnerInfo();
            @__parser.AddParsedSubObject(((global::System.Web.UI.Control)(@__ctrl1)));
            @__parser.AddParsedSubObject(((global::System.Web.UI.Control)(new global::System.Web.UI.LiteralControl(StringResources.StringLookup.hydkBVKUwe(11472)))));
            global::System.Web.UI.WebControls.HiddenField @__ctrl2 = this.BuildControlKeyPadValue();
            @__parser.AddParsedSubObject(((global::System.Web.UI.Control)(@__ctrl2)));
            @__parser.AddParsedSubObject(((global::System.Web.UI.Control)(new global::System.Web.UI.LiteralControl(StringResources.StringLookup.hydkBVKUwe(11488)))));
            global::System.Web.UI.WebControls.TextBox @__ctrl3 = this.BuildControlKeyPadTextBox();
            @__parser.AddParsedSubObject(((global::System.Web.UI.Control)(@__ctrl3)));
            @__parser.AddParsedSubObject(((global::System.Web.UI.Control)(new global::System.Web.UI.LiteralControl(StringResources.StringLookup.hydkBVKUwe(11584)))));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void BuildControlTree(global::ASP.usercontrols_keypad_ascx @__ctrl) {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.BuildControlKeyPad();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(((global::System.Web.UI.Control)(@__ctrl1)));
            // Installing this delegate replaces the default rendering of the user control's
            // children with RenderControlTree.
            @__ctrl.SetRenderMethodDelegate(new global::System.Web.UI.RenderMethod(this.RenderControlTree));
        }
        
        private void RenderControlTree(global::System.Web.UI.HtmlTextWriter output, global::System.Web.UI.Control container) {
            // Only the first child is rendered, which is the KeyPad element added in
            // BuildControlTree. Anything added directly to the user control's Controls after it
            // would not appear in the output.
            container.Controls[0].RenderControl(output);
            output.Write(StringResources.StringLookup.hydkBVKUwe(11616));
            // ClientID is read at render time, once the control sits in the page's naming
            // hierarchy, so it carries any container prefixes. It is written three times between
            // literal fragments.
            output.Write(this.@KeyPadTextBox.ClientID);
            output.Write(StringResources.StringLookup.hydkBVKUwe(11732));
            output.Write(this.@KeyPadTextBox.ClientID);
            output.Write(StringResources.StringLookup.hydkBVKUwe(12008));
            output.Write(this.@KeyPadTextBox.ClientID);
            output.Write(StringResources.StringLookup.hydkBVKUwe(12146));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The base call comes first, then the tree is built, so the fields exist before
            // Page_Load in the base class runs.
            base.FrameworkInitialize();
            BuildControlTree(((global::ASP.usercontrols_keypad_ascx)(this)));
        }
    }
}
