#pragma warning disable 1591

namespace ASP {
    using System;
    using System.Web;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.UI.HtmlControls;
    
    
    public partial class panels_computer_assistants_paneldata_panelconfig_aspx : Panels_Computer_Assistants_PanelData_PanelConfig, System.Web.IHttpHandler {
        
        #pragma warning disable 1591
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control33() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            // The string argument is the element's tag name, so this cell renders as a "U" element
            // and not as td. The same holds for the "L" and "em" cells below.
            @__ctrl1 = new System.Web.UI.HtmlControls.HtmlTableCell("U");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl1));
            // The literal text and the controls alternate. Each bold label is added just before
            // the control it names, so keep each label and its control together when reordering.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n     <b> Phone Domain </b>\r\n    "));
            System.Web.UI.WebControls.ListBox @__ctrl2;
            @__ctrl2 = @__BuildControl__control34();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <br>\r\n    <b> VoIP Port </b>\r\n    "));
            System.Web.UI.WebControls.CheckBox @__ctrl3;
            @__ctrl3 = @__BuildControl__control35();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <br>\r\n    <b> TLS </b>\r\n    "));
            System.Web.UI.WebControls.CheckBox @__ctrl4;
            @__ctrl4 = @__BuildControl__control36();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <br>\r\n    <b> Enable SIP Auth </b>\r\n    "));
            System.Web.UI.WebControls.CheckBox @__ctrl5;
            @__ctrl5 = @__BuildControl__control37();
            @__parser.AddParsedSubObject(@__ctrl5);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <br>\r\n    <b> Speech Actions </b>\r\n    "));
            System.Web.UI.WebControls.CheckBox @__ctrl6;
            @__ctrl6 = @__BuildControl__control38();
            @__parser.AddParsedSubObject(@__ctrl6);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <br>\r\n    <b> Notifications </b>\r\n    "));
            System.Web.UI.WebControls.CheckBox @__ctrl7;
            @__ctrl7 = @__BuildControl__control39();
            @__parser.AddParsedSubObject(@__ctrl7);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <br>\r\n    <b> Call Record </b>\r\n    "));
            System.Web.UI.WebControls.CheckBox @__ctrl8;
            @__ctrl8 = @__BuildControl__control40();
            @__parser.AddParsedSubObject(@__ctrl8);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <br>\r\n    <b> Autodiscovery </b>\r\n    "));
            System.Web.UI.WebControls.CheckBox @__ctrl9;
            @__ctrl9 = @__BuildControl__control41();
            @__parser.AddParsedSubObject(@__ctrl9);
            // The Telephony File, Data Storage and User Global Data boxes are each followed by a
            // note. The note says Speech Actions files and data are not edited here, so these
            // boxes cover only the rest.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <br>\r\n    <b> Telephony File </b>\r\n    "));
            System.Web.UI.WebControls.TextBox @__ctrl10;
            @__ctrl10 = @__BuildControl__control42();
            @__parser.AddParsedSubObject(@__ctrl10);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <br>(Note: Telephony files required for Speech Actions can\'t be changed here)\r\n    <br>\r\n    <b> Data Storage </b>\r\n    "));
            System.Web.UI.WebControls.TextBox @__ctrl11;
            @__ctrl11 = @__BuildControl__control43();
            @__parser.AddParsedSubObject(@__ctrl11);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <br>(Note: Data related to Speech Actions can\'t be changed here)\r\n    <br>\r\n    <b> User Global Data </b>\r\n    "));
            System.Web.UI.WebControls.TextBox @__ctrl12;
            @__ctrl12 = @__BuildControl__control44();
            @__parser.AddParsedSubObject(@__ctrl12);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <br>(Note: Global data related to Speech Actions can\'t be changed here)\r\n    "));
            return @__ctrl1;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control30(global::System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            // The cell order matters here: control31 is added first, then control33 with the phone
            // domain and the switches. Reversing them swaps the columns of the autoboot row.
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            @__ctrl1 = @__BuildControl__control31();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2;
            @__ctrl2 = @__BuildControl__control33();
            @__ctrl.Add(@__ctrl2);
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableRow @__BuildControl__control29() {
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableRow();
            // The field is assigned before the ID is set and before the cells are built. This lets
            // code holding tr_advanced_autoboot reach the row once this method returns. The ID is
            // the name client markup sees; the field name is what server code uses.
            this.@tr_advanced_autoboot = @__ctrl;
            @__ctrl.ID = "tr_advanced_autoboot";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            // The cells are filled through the row's own Cells collection, so they belong to this
            // row. Here the left cell comes first, then the right cell.
            this.@__BuildControl__control30(@__ctrl.Cells);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control28() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            // This cell holds only whitespace and acts as the spacer column to the left of the SIP
            // fields.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("em");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n  \r\n  "));
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control21() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxPhoneDomain = @__ctrl;
            // The skin is applied before the ID is set. ApplyStyleSheetSkin takes the page as
            // argument, so the page's stylesheet theme styles this box.
            @__ctrl.ApplyStyleSheetSkin(this);
            // The server ID carries a "do" prefix that the field name TextBoxPhoneDomain lacks.
            // Client script and the key-up handler see the "do" ID, while server code uses the
            // field.
            @__ctrl.ID = "doTextBoxPhoneDomain";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onKeyUp", "javascript:return ValidTextTypingCall (this, 32, null)");
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control22() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxPhoneNumber = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "doTextBoxPhoneNumber";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onKeyUp", "javascript:return ValidTextTypingCall (this, 32, null)");
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control23() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            this.@TextBoxPhoneUser = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "doTextBoxPhoneUser";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onKeyUp", "javascript:return ValidTextTypingCall (this, 32, null)");
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox @__BuildControl__control24() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            // The password goes into an ordinary TextBox. No TextMode is set here, so it keeps the
            // TextBox default mode.
            this.@TextBoxPhonePassword = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "doTextBoxPhonePassword";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("onKeyUp", "javascript:return ValidTextTypingCall (this, 32, null)");
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control27() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            // This cell gathers the four SIP text boxes in the order domain, number, user,
            // password, each under its own bold label.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("L");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n     <b> SIP Domain </b> \r\n    "));
            System.Web.UI.WebControls.TextBox @__ctrl1;
            @__ctrl1 = @__BuildControl__control21();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t<br>\r\n      <b> SIP Number </b>\r\n    "));
            System.Web.UI.WebControls.TextBox @__ctrl2;
            @__ctrl2 = @__BuildControl__control22();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t<br>\r\n     <b> SIP User </b>\r\n    "));
            System.Web.UI.WebControls.TextBox @__ctrl3;
            @__ctrl3 = @__BuildControl__control23();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t<br>\r\n     <b> SIP Password </b>\r\n    "));
            System.Web.UI.WebControls.TextBox @__ctrl4;
            @__ctrl4 = @__BuildControl__control24();
            @__parser.AddParsedSubObject(@__ctrl4);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\t\r\n\r\n  "));
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControl__control25(global::System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
            @__ctrl1 = @__BuildControl__control28();
            @__ctrl.Add(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2;
            @__ctrl2 = @__BuildControl__control27();
            @__ctrl.Add(@__ctrl2);
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableRow @__BuildControl__control20() {
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableRow();
            this.@tr_advanced_voip = @__ctrl;
            @__ctrl.ID = "tr_advanced_voip";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            // The cells are added in the order of the em-tagged spacer cell first, then the SIP
            // fields cell. Swapping the two calls swaps the columns.
            this.@__BuildControl__control25(@__ctrl.Cells);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControl__control18() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonReset = @__ctrl;
            // The user control is initialised against the page before its ID and properties are
            // set. This way it joins the page before Text, Width, Height and the handler are
            // applied.
            @__ctrl.InitializeAsUserControl(this.Page);
            // The client ID is doButtonResetPanelConfig, which differs from the field name
            // ButtonReset and from the Save button's naming pattern.
            @__ctrl.ID = "doButtonResetPanelConfig";
            @__ctrl.Text = "Reset";
            @__ctrl.Width = 105;
            @__ctrl.Height = 30;
            // Clicking Reset raises ButtonResetClicked. Only this handler is attached, so removing
            // this line leaves the button doing nothing on the server.
            @__ctrl.Click += new System.EventHandler(this.@ButtonResetClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControl__control19() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            this.@ButtonSave = @__ctrl;
            // As with Reset, the control is bound to the page before it is configured.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "doButtonSave";
            @__ctrl.Text = "Save";
            // Save is the only one of the two buttons given an explicit color. Reset keeps
            // whatever default the button control supplies.
            @__ctrl.Color = "#50bf50";
            @__ctrl.Width = 105;
            @__ctrl.Height = 30;
            // Clicking Save raises ButtonSaveClicked, the only server handler wired to this
            // button.
            @__ctrl.Click += new System.EventHandler(this.@ButtonSaveClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControl__control2() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            // The content field is set before any children are built, so it refers to this div as
            // soon as the method returns.
            this.@content = @__ctrl;
            // TemplateControl is set to the page so that the div resolves relative paths and finds
            // controls against this page.
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "content";
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control3();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // Children are added in markup order, and that order fixes each control's index in the
            // content div's Controls collection. Postback state is restored by position, so moving
            // a control here can hand its saved state to a different control.
            @__parser.AddParsedSubObject(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control4();
            @__parser.AddParsedSubObject(@__ctrl2);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control5();
            @__parser.AddParsedSubObject(@__ctrl3);
            System.Web.UI.WebControls.HiddenField @__ctrl4;
            // A hidden field comes right after the first three rows. Its place in the order is
            // part of the positional state noted above.
            @__ctrl4 = this.@__BuildControl__control6();
            @__parser.AddParsedSubObject(@__ctrl4);
            usercontrols_button_ascx @__ctrl5;
            @__ctrl5 = this.@__BuildControl__control7();
            @__parser.AddParsedSubObject(@__ctrl5);
            System.Web.UI.WebControls.Image @__ctrl6;
            @__ctrl6 = this.@__BuildControl__control8();
            @__parser.AddParsedSubObject(@__ctrl6);
            System.Web.UI.WebControls.Image @__ctrl7;
            @__ctrl7 = this.@__BuildControl__control9();
            @__parser.AddParsedSubObject(@__ctrl7);
            System.Web.UI.WebControls.Image @__ctrl8;
            @__ctrl8 = this.@__BuildControl__control10();
            @__parser.AddParsedSubObject(@__ctrl8);
            usercontrols_button_ascx @__ctrl9;
            @__ctrl9 = this.@__BuildControl__control11();
            @__parser.AddParsedSubObject(@__ctrl9);
            usercontrols_button_ascx @__ctrl10;
            @__ctrl10 = this.@__BuildControl__control12();
            @__parser.AddParsedSubObject(@__ctrl10);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl11;
            @__ctrl11 = this.@__BuildControl__control13();
            @__parser.AddParsedSubObject(@__ctrl11);
            usercontrols_button_ascx @__ctrl12;
            @__ctrl12 = this.@__BuildControl__control14();
            @__parser.AddParsedSubObject(@__ctrl12);
            usercontrols_button_ascx @__ctrl13;
            @__ctrl13 = this.@__BuildControl__control15();
            @__parser.AddParsedSubObject(@__ctrl13);
            usercontrols_button_ascx @__ctrl14;
            @__ctrl14 = this.@__BuildControl__control16();
            @__parser.AddParsedSubObject(@__ctrl14);
            usercontrols_button_ascx @__ctrl15;
            @__ctrl15 = this.@__BuildControl__control17();
            @__parser.AddParsedSubObject(@__ctrl15);
            usercontrols_button_ascx @__ctrl16;
            @__ctrl16 = this.@__BuildControl__control139();
            @__parser.AddParsedSubObject(@__ctrl16);
            usercontrols_button_ascx @__ctrl17;
            @__ctrl17 = this.@__BuildControl__control140();
            @__parser.AddParsedSubObject(@__ctrl17);
            usercontrols_button_ascx @__ctrl18;
            @__ctrl18 = this.@__BuildControl__control141();
            @__parser.AddParsedSubObject(@__ctrl18);
            usercontrols_button_ascx @__ctrl19;
            @__ctrl19 = this.@__BuildControl__control142();
            @__parser.AddParsedSubObject(@__ctrl19);
            usercontrols_button_ascx @__ctrl20;
            @__ctrl20 = this.@__BuildControl__control143();
            @__parser.AddParsedSubObject(@__ctrl20);
            usercontrols_button_ascx @__ctrl21;
            @__ctrl21 = this.@__BuildControl__control144();
            @__parser.AddParsedSubObject(@__ctrl21);
            usercontrols_button_ascx @__ctrl22;
            @__ctrl22 = this.@__BuildControl__control145();
            @__parser.AddParsedSubObject(@__ctrl22);
            usercontrols_button_ascx @__ctrl23;
            @__ctrl23 = this.@__BuildControl__control146();
            @__parser.AddParsedSubObject(@__ctrl23);
            usercontrols_button_ascx @__ctrl24;
            @__ctrl24 = this.@__BuildControl__control147();
            @__parser.AddParsedSubObject(@__ctrl24);
            usercontrols_button_ascx @__ctrl25;
            @__ctrl25 = this.@__BuildControl__control148();
            @__parser.AddParsedSubObject(@__ctrl25);
            usercontrols_button_ascx @__ctrl26;
            @__ctrl26 = this.@__BuildControl__control149();
            @__parser.AddParsedSubObject(@__ctrl26);
            usercontrols_button_ascx @__ctrl27;
            @__ctrl27 = this.@__BuildControl__control150();
            @__parser.AddParsedSubObject(@__ctrl27);
            usercontrols_button_ascx @__ctrl28;
            @__ctrl28 = this.@__BuildControl__control151();
            @__parser.AddParsedSubObject(@__ctrl28);
            usercontrols_button_ascx @__ctrl29;
            @__ctrl29 = this.@__BuildControl__control152();
            @__parser.AddParsedSubObject(@__ctrl29);
            usercontrols_button_ascx @__ctrl30;
            @__ctrl30 = this.@__BuildControl__control153();
            @__parser.AddParsedSubObject(@__ctrl30);
            usercontrols_button_ascx @__ctrl31;
            @__ctrl31 = this.@__BuildControl__control154();
            @__parser.AddParsedSubObject(@__ctrl31);
            usercontrols_button_ascx @__ctrl32;
            @__ctrl32 = this.@__BuildControl__control155();
            @__parser.AddParsedSubObject(@__ctrl32);
            usercontrols_button_ascx @__ctrl33;
            @__ctrl33 = this.@__BuildControl__control156();
            @__parser.AddParsedSubObject(@__ctrl33);
            usercontrols_button_ascx @__ctrl34;
            @__ctrl34 = this.@__BuildControl__control157();
            @__parser.AddParsedSubObject(@__ctrl34);
            usercontrols_button_ascx @__ctrl35;
            @__ctrl35 = this.@__BuildControl__control158();
            @__parser.AddParsedSubObject(@__ctrl35);
            usercontrols_button_ascx @__ctrl36;
            @__ctrl36 = this.@__BuildControl__control159();
            @__parser.AddParsedSubObject(@__ctrl36);
            usercontrols_button_ascx @__ctrl37;
            @__ctrl37 = this.@__BuildControl__control160();
            @__parser.AddParsedSubObject(@__ctrl37);
            usercontrols_button_ascx @__ctrl38;
            @__ctrl38 = this.@__BuildControl__control161();
            @__parser.AddParsedSubObject(@__ctrl38);
            usercontrols_button_ascx @__ctrl39;
            @__ctrl39 = this.@__BuildControl__control162();
            @__parser.AddParsedSubObject(@__ctrl39);
            usercontrols_button_ascx @__ctrl40;
            @__ctrl40 = this.@__BuildControl__control163();
            @__parser.AddParsedSubObject(@__ctrl40);
            usercontrols_button_ascx @__ctrl41;
            @__ctrl41 = this.@__BuildControl__control164();
            @__parser.AddParsedSubObject(@__ctrl41);
            usercontrols_button_ascx @__ctrl42;
            @__ctrl42 = this.@__BuildControl__control165();
            @__parser.AddParsedSubObject(@__ctrl42);
            usercontrols_button_ascx @__ctrl43;
            @__ctrl43 = this.@__BuildControl__control166();
            @__parser.AddParsedSubObject(@__ctrl43);
            usercontrols_button_ascx @__ctrl44;
            @__ctrl44 = this.@__BuildControl__control167();
            @__parser.AddParsedSubObject(@__ctrl44);
            usercontrols_button_ascx @__ctrl45;
            @__ctrl45 = this.@__BuildControl__control168();
            @__parser.AddParsedSubObject(@__ctrl45);
            usercontrols_button_ascx @__ctrl46;
            @__ctrl46 = this.@__BuildControl__control169();
            @__parser.AddParsedSubObject(@__ctrl46);
            usercontrols_button_ascx @__ctrl47;
            @__ctrl47 = this.@__BuildControl__control170();
            @__parser.AddParsedSubObject(@__ctrl47);
            usercontrols_button_ascx @__ctrl48;
            @__ctrl48 = this.@__BuildControl__control171();
            @__parser.AddParsedSubObject(@__ctrl48);
            usercontrols_button_ascx @__ctrl49;
            @__ctrl49 = this.@__BuildControl__control172();
            @__parser.AddParsedSubObject(@__ctrl49);
            usercontrols_button_ascx @__ctrl50;
            @__ctrl50 = this.@__BuildControl__control173();
            @__parser.AddParsedSubObject(@__ctrl50);
            usercontrols_button_ascx @__ctrl51;
            @__ctrl51 = this.@__BuildControl__control174();
            @__parser.AddParsedSubObject(@__ctrl51);
            usercontrols_button_ascx @__ctrl52;
            @__ctrl52 = this.@__BuildControl__control175();
            @__parser.AddParsedSubObject(@__ctrl52);
            usercontrols_button_ascx @__ctrl53;
            @__ctrl53 = this.@__BuildControl__control176();
            @__parser.AddParsedSubObject(@__ctrl53);
            usercontrols_button_ascx @__ctrl54;
            @__ctrl54 = this.@__BuildControl__control177();
            @__parser.AddParsedSubObject(@__ctrl54);
            usercontrols_button_ascx @__ctrl55;
            @__ctrl55 = this.@__BuildControl__control178();
            @__parser.AddParsedSubObject(@__ctrl55);
            usercontrols_button_ascx @__ctrl56;
            @__ctrl56 = this.@__BuildControl__control179();
            @__parser.AddParsedSubObject(@__ctrl56);
            usercontrols_button_ascx @__ctrl57;
            @__ctrl57 = this.@__BuildControl__control180();
            @__parser.AddParsedSubObject(@__ctrl57);
            usercontrols_button_ascx @__ctrl58;
            @__ctrl58 = this.@__BuildControl__control181();
            @__parser.AddParsedSubObject(@__ctrl58);
            usercontrols_button_ascx @__ctrl59;
            @__ctrl59 = this.@__BuildControl__control182();
            @__parser.AddParsedSubObject(@__ctrl59);
            usercontrols_button_ascx @__ctrl60;
            @__ctrl60 = this.@__BuildControl__control183();
            @__parser.AddParsedSubObject(@__ctrl60);
            usercontrols_button_ascx @__ctrl61;
            @__ctrl61 = this.@__BuildControl__control184();
            @__parser.AddParsedSubObject(@__ctrl61);
            usercontrols_button_ascx @__ctrl62;
            @__ctrl62 = this.@__BuildControl__control185();
            @__parser.AddParsedSubObject(@__ctrl62);
            usercontrols_button_ascx @__ctrl63;
            @__ctrl63 = this.@__BuildControl__control186();
            @__parser.AddParsedSubObject(@__ctrl63);
            usercontrols_button_ascx @__ctrl64;
            @__ctrl64 = this.@__BuildControl__control187();
            @__parser.AddParsedSubObject(@__ctrl64);
            usercontrols_button_ascx @__ctrl65;
            @__ctrl65 = this.@__BuildControl__control188();
            @__parser.AddParsedSubObject(@__ctrl65);
            usercontrols_button_ascx @__ctrl66;
            @__ctrl66 = this.@__BuildControl__control189();
            @__parser.AddParsedSubObject(@__ctrl66);
            usercontrols_button_ascx @__ctrl67;
            @__ctrl67 = this.@__BuildControl__control190();
            @__parser.AddParsedSubObject(@__ctrl67);
            usercontrols_button_ascx @__ctrl68;
            @__ctrl68 = this.@__BuildControl__control191();
            @__parser.AddParsedSubObject(@__ctrl68);
            usercontrols_button_ascx @__ctrl69;
            @__ctrl69 = this.@__BuildControl__control192();
            @__parser.AddParsedSubObject(@__ctrl69);
            usercontrols_button_ascx @__ctrl70;
            @__ctrl70 = this.@__BuildControl__control193();
            @__parser.AddParsedSubObject(@__ctrl70);
            usercontrols_button_ascx @__ctrl71;
            @__ctrl71 = this.@__BuildControl__control194();
            @__parser.AddParsedSubObject(@__ctrl71);
            // Two slider user controls sit between the long run of button controls and the table
            // rows.
            usercontrols_slider_ascx @__ctrl72;
            @__ctrl72 = this.@__BuildControl__control195();
            @__parser.AddParsedSubObject(@__ctrl72);
            usercontrols_slider_ascx @__ctrl73;
            @__ctrl73 = this.@__BuildControl__control196();
            @__parser.AddParsedSubObject(@__ctrl73);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl74;
            @__ctrl74 = this.@__BuildControl__control197();
            @__parser.AddParsedSubObject(@__ctrl74);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl75;
            @__ctrl75 = this.@__BuildControl__control203();
            @__parser.AddParsedSubObject(@__ctrl75);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl76;
            @__ctrl76 = this.@__BuildControl__control210();
            @__parser.AddParsedSubObject(@__ctrl76);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl77;
            @__ctrl77 = this.@__BuildControl__control217();
            @__parser.AddParsedSubObject(@__ctrl77);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl78;
            @__ctrl78 = this.@__BuildControl__control222();
            @__parser.AddParsedSubObject(@__ctrl78);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl79;
            @__ctrl79 = this.@__BuildControl__control228();
            @__parser.AddParsedSubObject(@__ctrl79);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl80;
            @__ctrl80 = this.@__BuildControl__control234();
            @__parser.AddParsedSubObject(@__ctrl80);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl81;
            @__ctrl81 = this.@__BuildControl__control240();
            @__parser.AddParsedSubObject(@__ctrl81);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl82;
            @__ctrl82 = this.@__BuildControl__control246();
            @__parser.AddParsedSubObject(@__ctrl82);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl83;
            @__ctrl83 = this.@__BuildControl__control252();
            @__parser.AddParsedSubObject(@__ctrl83);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl84;
            @__ctrl84 = this.@__BuildControl__control258();
            @__parser.AddParsedSubObject(@__ctrl84);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl85;
            @__ctrl85 = this.@__BuildControl__control264();
            @__parser.AddParsedSubObject(@__ctrl85);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl86;
            @__ctrl86 = this.@__BuildControl__control270();
            @__parser.AddParsedSubObject(@__ctrl86);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl87;
            @__ctrl87 = this.@__BuildControl__control276();
            @__parser.AddParsedSubObject(@__ctrl87);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl88;
            @__ctrl88 = this.@__BuildControl__control282();
            @__parser.AddParsedSubObject(@__ctrl88);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl89;
            @__ctrl89 = this.@__BuildControl__control288();
            @__parser.AddParsedSubObject(@__ctrl89);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl90;
            @__ctrl90 = this.@__BuildControl__control294();
            @__parser.AddParsedSubObject(@__ctrl90);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl91;
            // The two advanced rows (autoboot, then VoIP) are appended after all the other rows
            // and just before the Reset and Save buttons. That places them at the end of the table
            // section and above the action buttons.
            @__ctrl91 = this.@__BuildControl__control29();
            @__parser.AddParsedSubObject(@__ctrl91);
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl92;
            @__ctrl92 = this.@__BuildControl__control20();
            @__parser.AddParsedSubObject(@__ctrl92);
            // Reset and Save are the last children of the content div, so they follow every
            // settings row, including the two hidden advanced rows.
            usercontrols_button_ascx @__ctrl93;
            @__ctrl93 = this.@__BuildControl__control18();
            @__parser.AddParsedSubObject(@__ctrl93);
            usercontrols_button_ascx @__ctrl94;
            @__ctrl94 = this.@__BuildControl__control19();
            @__parser.AddParsedSubObject(@__ctrl94);
            // The content div is drawn by the __Render__control2 delegate rather than by plain
            // child rendering, so the child order built above has to match the order that delegate
            // expects. Reordering or inserting AddParsedSubObject calls without updating that
            // delegate shifts which control lands in which slot of the layout.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Render__control2));
            return @__ctrl;
        }
    }
}

#pragma warning restore 1591
