/*
 * Builds the controls of a row user control that lets the user edit or delete the folder behind
 * one data source. FrameworkInitialize creates a config row control and gives it a content
 * template. When that template is instantiated, it adds an edit button and a delete button, stores
 * them in the fields the code-behind reads, and wires their Click events to the code-behind
 * handlers. The delete button also hooks PreRender on this control, and the PreRender handler
 * fills in the button's client-side confirm prompt from the edit button's client id.
 */
namespace ASP {
    using System;
    using System.ComponentModel.Design;
    using System.Diagnostics;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Web;
    using System.Web.Caching;
    using System.Web.Compilation;
    using System.Web.DynamicData;
    using System.Web.Hosting;
    using System.Web.Mail;
    using System.Web.Profile;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    /// <summary>
    /// Extends the code-behind class, so the row control and buttons built here land in the
    /// protected fields it declares, and its Click handlers are the ones wired up.
    /// </summary>
    public class panels_computer_media_config_configrowsourcecontrol_ascx : global::Panels_Computer_Media_Config_ConfigRowSourceControl {
        
        /// <summary>
        /// Set once in the constructor and read only there; this class keeps no other static state.
        /// </summary>
        private static bool @__initialized;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public panels_computer_media_config_configrowsourcecontrol_ascx() {
            // Gives relative paths inside this control a base at the .ascx location, even when the
            // control is created from code.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Media/Config/ConfigRowSourceControl.ascx";
            if ((panels_computer_media_config_configrowsourcecontrol_ascx.@__initialized == false)) {
                panels_computer_media_config_configrowsourcecontrol_ascx.@__initialized = true;
            }
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlControl2() {
            ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new ASP.usercontrols_button_ascx();
            this.ButtonEditSource = @__ctrl;
            // Binds the new button to the hosting page and runs its own initialization, which a
            // user control created in code does not otherwise get.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonEditSource";
            
            global::UserControls_Button @__ctrl1 = @__ctrl;
            @__ctrl1.Width = 88;
            global::UserControls_Button @__ctrl2 = @__ctrl;
            @__ctrl2.Height = 40;
            global::UserControls_Button @__ctrl3 = @__ctrl;
            @__ctrl3.Text = "הגדרות";
            global::UserControls_Button @__ctrl4 = @__ctrl;
            @__ctrl4.Color = "yellow";
            // The code-behind handler redirects to the mixer pop-up for this row's folder.
            @__ctrl.Click += new System.EventHandler(this.ButtonEditSourceClicked);
            return @__ctrl;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private usercontrols_button_ascx @__BuildControlControl3() {
            ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new ASP.usercontrols_button_ascx();
            // The field is set before the PreRender hook below is added, because that handler
            // writes OnClientClick through this field.
            this.ButtonDeleteSource = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDeleteSource";
            
            global::UserControls_Button @__ctrl1 = @__ctrl;
            @__ctrl1.Width = 87;
            global::UserControls_Button @__ctrl2 = @__ctrl;
            @__ctrl2.Height = 40;
            global::UserControls_Button @__ctrl3 = @__ctrl;
            @__ctrl3.Text = "מחיקת מקור";
            global::UserControls_Button @__ctrl4 = @__ctrl;
            @__ctrl4.Color = "yellow";
            global::UserControls_Button @__ctrl5 = @__ctrl;
            // The confirm text reads the label inside this row's edit button; its client id is
            // taken at PreRender, once the control tree is complete. Returning false from confirm
            // stops the postback, so the folder is deleted only after the user agrees.
            this.PreRender += new System.EventHandler(this.@__SetDeleteConfirm);
            // The server-side delete runs only after the browser confirm returns true; the handler
            // removes the folder and posts back the owner's update panel.
            @__ctrl.Click += new System.EventHandler(this.ButtonDeleteSourceClicked);
            return @__ctrl;
        }
        
        private void @__SetDeleteConfirm(object sender, System.EventArgs e) {
            // Example: if the edit button's ClientID is row1_ButtonEditSource, the script reads
            // the innerHTML of row1_TextLabel-style element row1_ButtonEditSource_TextLabel and
            // puts that text between escaped quotes inside the prompt.
            this.ButtonDeleteSource.OnClientClick = "return confirm(\'האם למחוק את מקור התוכניות \\\'\' + document.getElementById(\'" +
                    this.ButtonEditSource.ClientID + "_TextLabel\').innerHTML + \'\\\' ?\');";
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode()]
        private void @__BuildControlTree(System.Web.UI.Control ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
            usercontrols_button_ascx @__ctrl1;
            // The edit button is built before the delete button, so ButtonEditSource is already
            // assigned when the delete button registers the PreRender handler that reads it.
            @__ctrl1 = this.@__BuildControlControl2();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n\r\n        "));
            usercontrols_button_ascx @__ctrl2;
            // Each run of this template builds a new pair of buttons, points both fields at them
            // and adds one more PreRender handler, so the prompt follows the most recent pair.
            @__ctrl2 = this.@__BuildControlControl3();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [System.Diagnostics.DebuggerNonUserCode]
        private usercontrols_config_configrowcontrol_ascx @__BuildControlControl5() {
            ASP.usercontrols_config_configrowcontrol_ascx @__ctrl;
            @__ctrl = new ASP.usercontrols_config_configrowcontrol_ascx();
            this.ConfigRowSource = @__ctrl;
            // Content is set before InitializeAsUserControl, so the row control already holds the
            // template when it initializes; the buttons end up wherever the row control
            // instantiates that template, not directly under this control.
            @__ctrl.Content = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControlTree));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ConfigRowSource";
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControl__control1(panels_computer_media_config_configrowsourcecontrol_ascx @__ctrl) {
            ASP.usercontrols_config_configrowcontrol_ascx @__ctrl1;
            // The row control is this control's only child; the buttons reach the page only
            // through its template.
            @__ctrl1 = this.@__BuildControlControl5();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        protected override void FrameworkInitialize() {
            // Base initialization runs first and then the tree is built, so ConfigRowSource is
            // assigned before the code-behind's Page_Load sets its Title and Subtitle.
            base.FrameworkInitialize();
            this.@__BuildControl__control1(this);
        }
    }
}
#pragma warning restore 1591
