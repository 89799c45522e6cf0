/*
 * Builds the server control tree of a CSV import page and hands HTTP requests to it.
 * FrameworkInitialize calls __BuildControlpage, which adds the head and a form; the form holds a
 * ScriptManager and an UpdatePanel whose content template, __BuildControlTree, adds two hidden
 * fields and the step divs, down to div_step3 with its summary block and two buttons. Each builder
 * creates one control, stores it in the page field of the same role, sets its ID and returns it.
 * The caller then appends it between static markup literals, so the order of calls fixes the
 * render order. Every control ID, tag name and piece of markup text is the string UKtEVhBuPp
 * returns for a number.
 */
namespace ASP {
    using LumenWorks.Framework.IO.Csv;
    using System;
    using System.Diagnostics;
    using System.Web;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using InterfacesAndClasses;
    
    
    public partial class panels_computer_assistants_importexport_csvimport_aspx : global::Panels_Computer_Assistants_ImportExport_CSVImport, global::System.Web.IHttpHandler {
        
        /// <summary>
        /// Creates the Literal placed inside DivIgnored. It is stored in LiteralIgnored before
        /// being returned, so the page reaches it through that field once the tree exists. The
        /// NoInlining attribute keeps each builder a separate method, and DebuggerNonUserCode makes
        /// the debugger step over it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.WebControls.Literal @__BuildControlLiteralIgnored() {
            global::System.Web.UI.WebControls.Literal @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.Literal();
            
            LiteralIgnored = @__ctrl;
            
            // The ID is fetched from UKtEVhBuPp when the control is built rather than written
            // inline. Changing the number changes the ID, and FindControl lookups and posted-back
            // state are keyed by that ID.
            @__ctrl.ID = global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(37292);
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds an HtmlGenericControl whose tag name is the string for 37324. It gets three
        /// children in order: leading markup, the LiteralIgnored literal, then trailing markup.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivIgnored() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(37324));
            
            DivIgnored = @__ctrl;
            
            @__ctrl.ID = global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(37334);
            
            // AddParsedSubObject appends to the control's children in call order. The literals
            // added around each child control therefore decide where that control sits in the
            // rendered markup.
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(37358)));
            
            global::System.Web.UI.WebControls.Literal @__ctrl1;
            
            // Calling the child builder also sets LiteralIgnored as a side effect; without this
            // call that field would stay null.
            @__ctrl1 = this.@__BuildControlLiteralIgnored();
            
            @__parser.AddParsedSubObject(@__ctrl1);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(37712)));
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the summary block that div_step3 holds. It has fifteen children: eight markup
        /// literals alternating with seven controls, which are lSummary, Literal3, Literal4, Div1,
        /// Div2, Div3 and DivIgnored, in that order.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlDivSummary() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(37840));
            
            // The field is set before the children are added, so DivSummary already refers to this
            // control while its subtree is being filled.
            DivSummary = @__ctrl;
            
            @__ctrl.ID = global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(37850);
            
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(37874)));
            
            global::System.Web.UI.WebControls.Literal @__ctrl1;
            
            @__ctrl1 = this.@__BuildControllSummary();
            
            @__parser.AddParsedSubObject(@__ctrl1);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(38036)));
            
            global::System.Web.UI.WebControls.Literal @__ctrl2;
            
            @__ctrl2 = this.@__BuildControlLiteral3();
            
            @__parser.AddParsedSubObject(@__ctrl2);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(38290)));
            
            global::System.Web.UI.WebControls.Literal @__ctrl3;
            
            @__ctrl3 = this.@__BuildControlLiteral4();
            
            @__parser.AddParsedSubObject(@__ctrl3);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(38524)));
            
            // From here on the controls between the literals are nested divs, not literals. Div1,
            // Div2 and Div3 come first, and DivIgnored is last and carries its own literal.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl4;
            
            @__ctrl4 = this.@__BuildControlDiv1();
            
            @__parser.AddParsedSubObject(@__ctrl4);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(38644)));
            
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl5;
            
            @__ctrl5 = this.@__BuildControlDiv2();
            
            @__parser.AddParsedSubObject(@__ctrl5);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(38700)));
            
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl6;
            
            @__ctrl6 = this.@__BuildControlDiv3();
            
            @__parser.AddParsedSubObject(@__ctrl6);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(38756)));
            
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl7;
            
            @__ctrl7 = this.@__BuildControlDivIgnored();
            
            @__parser.AddParsedSubObject(@__ctrl7);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(38812)));
            
            // Returned with all seven child controls attached; the only caller is
            // __BuildControldiv_step3.
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the user-control button held in ButtonDownloadXML. Its click is routed to
        /// DownloadXMLClicked, and its size is fixed at 250 by 30.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControl__control6() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
            // The field is assigned first. InitializeAsUserControl then runs the user control's
            // own initialization against this page, before its ID, Text, size and handler are set.
            ButtonDownloadXML = @__ctrl;
            
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            @__ctrl.ID = global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(38860);
            
            @__ctrl.Text = global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(38898);
            
            @__ctrl.Width = 250;
            
            @__ctrl.Height = 30;
            
            // With this subscription, a click on the button raises DownloadXMLClicked on the page
            // while postback events are handled.
            @__ctrl.Click += new global::System.EventHandler(this.DownloadXMLClicked);
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the second button, held in Button4 and sized 105 by 30. It follows the same
        /// assign, initialize, then configure order as the download button.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControlSubmitStep42() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            
            Button4 = @__ctrl;
            
            ((global::System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            
            @__ctrl.ID = global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(38958);
            
            @__ctrl.Text = global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(38976);
            
            @__ctrl.Width = 105;
            
            @__ctrl.Height = 30;
            
            // With validation turned off, a click posts back and raises ButtonPrevClicked even
            // when validators on the page would fail.
            @__ctrl.CausesValidation = false;
            
            @__ctrl.Click += new global::System.EventHandler(this.ButtonPrevClicked);
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds div_step3 with five children: markup, the DivSummary block, markup, the download
        /// button, markup, the Button4 button, and closing markup.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControldiv_step3() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(38992));
            
            div_step3 = @__ctrl;
            
            // div_step3 is created inside the UpdatePanel's template, so the page is set
            // explicitly as its TemplateControl. Its subtree resolves relative paths against this
            // page.
            @__ctrl.TemplateControl = this;
            
            @__ctrl.ID = global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(39002);
            
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(39024)));
            
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
            
            @__ctrl1 = this.@__BuildControlDivSummary();
            
            @__parser.AddParsedSubObject(@__ctrl1);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(39324)));
            
            usercontrols_button_ascx @__ctrl2;
            
            // The download button is added before the Button4 button, so it renders first.
            @__ctrl2 = this.@__BuildControl__control6();
            
            @__parser.AddParsedSubObject(@__ctrl2);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(39742)));
            
            usercontrols_button_ascx @__ctrl3;
            
            @__ctrl3 = this.@__BuildControlSubmitStep42();
            
            @__parser.AddParsedSubObject(@__ctrl3);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40044)));
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the UpdatePanel's content template. It runs when the panel instantiates that
        /// template, not when __BuildControlUpdatePanel1 runs. It adds thirteen children: seven
        /// markup literals alternating with LastFile, History, Div4 and the three step divs.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void __BuildControlTree(global::System.Web.UI.Control @__ctrl) {
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40192)));
            
            global::System.Web.UI.WebControls.HiddenField @__ctrl1;
            
            // LastFile and History are HiddenFields, so their values travel with each form post
            // and can be read back on the next request.
            @__ctrl1 = this.@__BuildControlLastFile();
            
            @__parser.AddParsedSubObject(@__ctrl1);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40212)));
            
            global::System.Web.UI.WebControls.HiddenField @__ctrl2;
            
            @__ctrl2 = this.@__BuildControlHistory();
            
            @__parser.AddParsedSubObject(@__ctrl2);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40228)));
            
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3;
            
            @__ctrl3 = this.@__BuildControlDiv4();
            
            @__parser.AddParsedSubObject(@__ctrl3);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40248)));
            
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl4;
            
            // The three step divs are always added, in the order 1, 2, 3. Which of them is shown
            // is not decided in this method.
            @__ctrl4 = this.@__BuildControldiv_step1();
            
            @__parser.AddParsedSubObject(@__ctrl4);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40264)));
            
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl5;
            
            @__ctrl5 = this.@__BuildControldiv_step2();
            
            @__parser.AddParsedSubObject(@__ctrl5);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40310)));
            
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl6;
            
            @__ctrl6 = this.@__BuildControldiv_step3();
            
            @__parser.AddParsedSubObject(@__ctrl6);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40338)));
        }
        
        /// <summary>
        /// Creates a PostBackTrigger for the control whose ID is the string for 40382. A control
        /// named by a PostBackTrigger inside an UpdatePanel causes a full page postback instead of
        /// a partial one.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.PostBackTrigger @__BuildControlPostBackTrigger1() {
            global::System.Web.UI.PostBackTrigger @__ctrl;
            @__ctrl = new global::System.Web.UI.PostBackTrigger();
            
            @__ctrl.ControlID = global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40382);
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Same as the first trigger, for the control whose ID is the string for 40416.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.PostBackTrigger @__BuildControlPostBackTrigger2() {
            global::System.Web.UI.PostBackTrigger @__ctrl;
            @__ctrl = new global::System.Web.UI.PostBackTrigger();
            
            @__ctrl.ControlID = global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40416);
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the UpdatePanel's trigger collection with the two PostBackTriggers, in order.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void __BuildControlConditionalPanelTriggers9(global::System.Web.UI.UpdatePanelTriggerCollection @__ctrl) {
            global::System.Web.UI.PostBackTrigger @__ctrl1;
            
            @__ctrl1 = this.@__BuildControlPostBackTrigger1();
            
            @__ctrl.Add(@__ctrl1);
            
            global::System.Web.UI.PostBackTrigger @__ctrl2;
            
            @__ctrl2 = this.@__BuildControlPostBackTrigger2();
            
            @__ctrl.Add(@__ctrl2);
        }
        
        /// <summary>
        /// Builds the UpdatePanel held in UpdatePanel. Its content comes from __BuildControlTree
        /// through a template, and two controls in it force full postbacks.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.UpdatePanel @__BuildControlUpdatePanel1() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            @__ctrl = new global::System.Web.UI.UpdatePanel();
            
            UpdatePanel = @__ctrl;
            
            // The template only keeps a delegate to __BuildControlTree. The content controls and
            // their fields are created later, when the panel builds its template.
            @__ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(this.@__BuildControlTree);
            
            @__ctrl.ID = global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40454);
            
            // The triggers are added to the panel's own Triggers collection after its ID is set,
            // and before the panel joins the form.
            this.@__BuildControlConditionalPanelTriggers9(@__ctrl.Triggers);
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the HtmlForm held in form with five children: markup, the ScriptManager, markup,
        /// the UpdatePanel, markup.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private global::System.Web.UI.HtmlControls.HtmlForm @__BuildControlform1() {
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlForm();
            
            form = @__ctrl;
            
            @__ctrl.ID = global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40480);
            
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40492)));
            
            global::System.Web.UI.ScriptManager @__ctrl1;
            
            // The ScriptManager is added ahead of the UpdatePanel, because an UpdatePanel needs a
            // ScriptManager earlier on the page to work.
            @__ctrl1 = this.@__BuildControlScriptManager1();
            
            @__parser.AddParsedSubObject(@__ctrl1);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40508)));
            
            global::System.Web.UI.UpdatePanel @__ctrl2;
            
            @__ctrl2 = this.@__BuildControlUpdatePanel1();
            
            @__parser.AddParsedSubObject(@__ctrl2);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40524)));
            
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the top level of the page: markup, the head, markup, the form, and closing
        /// markup. Everything else hangs below the form.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControlpage(panels_computer_assistants_importexport_csvimport_aspx @__ctrl) {
            // The culture is set before any control is built, so any culture-dependent text or
            // formatting created during the build uses it.
            this.InitializeCulture();
            
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40540)));
            
            global::System.Web.UI.HtmlControls.HtmlHead @__ctrl1;
            
            @__ctrl1 = this.@__BuildControlHead1();
            
            @__parser.AddParsedSubObject(@__ctrl1);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40892)));
            
            global::System.Web.UI.HtmlControls.HtmlForm @__ctrl2;
            
            @__ctrl2 = this.@__BuildControlform1();
            
            @__parser.AddParsedSubObject(@__ctrl2);
            
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(global::ASNt8PWsAvVxM90Z4c.AqkUTg5jFNlW0Qi89i.UKtEVhBuPp(40968)));
        }
        
        /// <summary>
        /// Runs during page construction. After the base setup it sets the page's string resource
        /// pointer, builds the whole control tree, registers the file dependencies held in
        /// kab1GhCmpp, and turns on request validation.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            
            // The string resource pointer is set before the tree is built, so any markup the build
            // reads from that resource is already available.
            this.SetStringResourcePointer(Ex51EBAtFc, 0);
            
            this.@__BuildControlpage(this);
            
            this.AddWrappedFileDependencies(kab1GhCmpp);
            
            // ValidateInput is called last. It turns on request validation, so form, query string
            // and cookie values are checked when the page code reads them, not at this point.
            this.Request.ValidateInput();
        }
        
        /// <summary>
        /// The page's constant type hash code. ASP.NET uses it with view state to check that posted
        /// state was produced by this same page type. Changing the value makes state posted earlier
        /// fail that check.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override int GetTypeHashCode() {
            return 670825005;
        }
        
        /// <summary>
        /// The page is its own IHttpHandler. ASP.NET calls this entry point, and it passes the
        /// context straight to the base Page pipeline, which in turn triggers FrameworkInitialize
        /// and the rest of the page life cycle.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
    }
}
