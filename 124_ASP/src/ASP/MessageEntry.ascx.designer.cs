public partial class UserControls_MessageEntry {

    /// <summary>
    /// symbol control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlImage symbol;

    /// <summary>
    /// divtitle control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divtitle;

    /// <summary>
    /// divmessage control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divmessage;

    /// <summary>
    /// ButtonDelete control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonDelete;

    /// <summary>
    /// ButtonArchive control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_button_ascx ButtonArchive;

    /// <summary>
    /// tdbuttons control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlTableCell tdbuttons;

    /// <summary>
    /// divmain control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl divmain;
}

namespace ASP {
    
    
    public class usercontrols_messageentry_ascx : global::UserControls_MessageEntry {
        private static bool @__initialized;

        [System.Diagnostics.DebuggerNonUserCode()]
        public usercontrols_messageentry_ascx() {
            this.AppRelativeVirtualPath = "~/UserControls/MessageEntry.ascx";
            if ((global::ASP.usercontrols_messageentry_ascx.@__initialized == false)) {
                global::ASP.usercontrols_messageentry_ascx.@__initialized = true;
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlImage @__BuildControlsymbol() {
            global::System.Web.UI.HtmlControls.HtmlImage @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlImage();
            this.symbol = @__ctrl;
            @__ctrl.ID = "symbol";
            @__ctrl.Alt = "";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivtitle() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.divtitle = @__ctrl;
            @__ctrl.ID = "divtitle";
            @__ctrl.Attributes.Add("class", "footer");
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivmessage() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.divmessage = @__ctrl;
            @__ctrl.ID = "divmessage";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonDelete() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.ButtonDelete = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDelete";
            @__ctrl.Color = "Red";
            @__ctrl.Text = "Delete";
            @__ctrl.TextSize = "24";
            @__ctrl.Width = 60;
            @__ctrl.Height = 25;
            @__ctrl.OnClientClick = "return confirm(\'Delete this message?\');";
            @__ctrl.Click += new global::System.EventHandler(this.ButtonDeleteClicked);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButtonArchive() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.ButtonArchive = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonArchive";
            @__ctrl.Color = "Gray";
            @__ctrl.Text = "Archive";
            @__ctrl.TextSize = "24";
            @__ctrl.Width = 60;
            @__ctrl.Height = 25;
            @__ctrl.Click += new global::System.EventHandler(this.ButtonArchiveClicked);
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControltdbuttons() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            this.tdbuttons = @__ctrl;
            @__ctrl.Align = "right";
            @__ctrl.ID = "tdbuttons";
			global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            
            global::ASP.usercontrols_button_ascx @__ctrl1 = this.@__BuildControlButtonDelete();
			@__parser.AddParsedSubObject(@__ctrl1);
			@__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                    "));
            
            global::ASP.usercontrols_button_ascx @__ctrl2 = this.@__BuildControlButtonArchive();
			@__parser.AddParsedSubObject(@__ctrl2);
			@__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                  "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldivmain() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            this.divmain = @__ctrl;
            @__ctrl.ID = "divmain";
            @__ctrl.Attributes.Add("class", "main");
			global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            
            global::System.Web.UI.HtmlControls.HtmlImage @__ctrl1 = this.@__BuildControlsymbol();
			@__parser.AddParsedSubObject(@__ctrl1);
			@__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2 = this.@__BuildControldivtitle();
			@__parser.AddParsedSubObject(@__ctrl2);
			@__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3 = this.@__BuildControldivmessage();
			@__parser.AddParsedSubObject(@__ctrl3);
			@__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl4 = this.@__BuildControltdbuttons();
			@__parser.AddParsedSubObject(@__ctrl4);
			@__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.usercontrols_messageentry_ascx @__ctrl) {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.@__BuildControldivmain();
			global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(@__ctrl1);
			@__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
        }
    }
}
