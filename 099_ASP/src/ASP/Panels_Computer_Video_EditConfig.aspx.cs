/*
 * Builds the server controls for a configuration form on the page class
 * panels_computer_video_editconfig_aspx: three labelled text boxes, a check box, a validation row
 * that starts hidden, and three buttons. Each builder method gets its control from
 * HttpRuntime.WebObjectActivator when one is registered, or constructs it directly otherwise.
 * Where a page field exists, the builder stores the control in it, then sets the ID and markup
 * properties and returns the control for its caller to place in the page's control tree. Visible
 * text comes from the global resource class "Resource" under the current culture. The validation
 * row is assembled from the inside out: control84 goes into cell control83, LiteralValidation goes
 * into cell control85, and control82 adds both cells to tr_validation.
 */
#pragma warning disable 1591

namespace ASP {
    using System;
    using System.Web;
    using System.Web.Security;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    
    public partial class panels_computer_video_editconfig_aspx : Panels_Computer_Video_EditConfig, System.Web.IHttpHandler {
        
        /// <summary>
        /// Builds the caption label for the first text box. It has no ID and no page field, so
        /// other code can reach it only by walking the control tree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control79() {
            System.Web.UI.WebControls.Label @__ctrl;
            // A registered WebObjectActivator lets the application supply control instances, for
            // example through a dependency-injection container. When none is registered, the
            // control is created with its parameterless constructor.
            System.IServiceProvider @__activator = System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            // The stylesheet-theme skin is applied before any property is set, so the explicit
            // Text assigned below overrides whatever the skin supplies.
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 212 "..\..\panels\panels_computer_video_editconfig.aspx"
            // Convert.ToString returns an empty string rather than throwing when the resource
            // lookup yields null, so a missing CONFIG_P1 entry shows as a blank label.
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_P1"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the first text box of the form and publishes it through the TextBoxPanelF4_P1
        /// field, which page logic uses to read or fill its value.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxPanelF4_P1() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider @__activator = System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(@__activator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            // The field is assigned before anything else is configured, so the page field and the
            // instance placed in the tree are the same object.
            this.TextBoxPanelF4_P1 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 214 "..\..\panels\panels_computer_video_editconfig.aspx"
            // The ID determines the control's unique name in the posted form. Posted values and
            // view state are matched back by that name, so renaming it would break round trips.
            @__ctrl.ID = "TextBoxPanelF4_P1";
            
            #line default
            #line hidden
            
            #line 215 "..\..\panels\panels_computer_video_editconfig.aspx"
            // This is a fixed width of 200 pixels, the same value used for all three text boxes.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption label for the second text box, built the same way as control79 but with resource
        /// key CONFIG_P2.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control80() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__activator = System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 226 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_P2"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Second text box, published through TextBoxPanelF4_P2. Its field, ID and width follow the
        /// same pattern as TextBoxPanelF4_P1.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxPanelF4_P2() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider @__activator = System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(@__activator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxPanelF4_P2 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 228 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.ID = "TextBoxPanelF4_P2";
            
            #line default
            #line hidden
            
            #line 229 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption label for the third text box, using resource key CONFIG_P3.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control81() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__activator = System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 240 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_P3"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Third text box, published through TextBoxPanelF4_P3 with the same 200 px width.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.TextBox __BuildControlTextBoxPanelF4_P3() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            System.IServiceProvider @__activator = System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.TextBox)(@__activator.GetService(typeof(System.Web.UI.WebControls.TextBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.TextBox();
            }
            this.TextBoxPanelF4_P3 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 242 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.ID = "TextBoxPanelF4_P3";
            
            #line default
            #line hidden
            
            #line 243 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the check box exposed through CheckBoxDisableF4. Its Text is rendered as the
        /// clickable caption beside the box.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxDisableF4() {
            System.Web.UI.WebControls.CheckBox @__ctrl;
            System.IServiceProvider @__activator = System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.CheckBox)(@__activator.GetService(typeof(System.Web.UI.WebControls.CheckBox))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.CheckBox();
            }
            // As with the text boxes, the field is set first, so page code reading
            // CheckBoxDisableF4.Checked sees the posted state of this same instance.
            this.CheckBoxDisableF4 = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 245 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.ID = "CheckBoxDisableF4";
            
            #line default
            #line hidden
            
            #line 246 "..\..\panels\panels_computer_video_editconfig.aspx"
            // The caption comes from resource key CONFIG_SHOULD_HIDE. A null lookup yields an
            // empty caption, not an exception.
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_SHOULD_HIDE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Heading label for the validation row, with text from resource key VALIDATION. Like the
        /// captions, it has no ID and no field.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Label __BuildControl__control84() {
            System.Web.UI.WebControls.Label @__ctrl;
            System.IServiceProvider @__activator = System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(@__activator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            @__ctrl.ApplyStyleSheetSkin(this);
            
            #line 253 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "VALIDATION"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the first validation cell directly as a "td" element, without the activator. The
        /// literal fragments and the heading label are added as parsed children in render order:
        /// opening bold markup, then the label, then closing markup.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control83() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // AddParsedSubObject appends children in the order of the calls. Moving the label call
            // before this literal would put the heading outside the bold element.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <b>\r\n                        "));
            
            #line 252 "..\..\panels\panels_computer_video_editconfig.aspx"
            System.Web.UI.WebControls.Label __ctrl1 = this.__BuildControl__control84();
            
            #line default
            #line hidden
            // The label sits between the two literal fragments so that it renders inside the <b>
            // tags.
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" \r\n                    </b>\r\n                "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the literal exposed through LiteralValidation. Unlike the other builders, it
        /// never calls ApplyStyleSheetSkin, so no skin affects it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.WebControls.Literal __BuildControlLiteralValidation() {
            System.Web.UI.WebControls.Literal @__ctrl;
            System.IServiceProvider @__activator = System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Literal)(@__activator.GetService(typeof(System.Web.UI.WebControls.Literal))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Literal();
            }
            // Page logic writes validation text through this field. The text appears inside the
            // red div of control85.
            this.LiteralValidation = @__ctrl;
            
            #line 256 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.ID = "LiteralValidation";
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the second validation cell: a div styled color:red wraps the LiteralValidation
        /// control, so any text placed in that literal renders in red.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control85() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    <div style=\"color:red\">\r\n                        "));
            
            #line 255 "..\..\panels\panels_computer_video_editconfig.aspx"
            // The literal must be built before the closing fragment is added, so that its output
            // falls between the opening and closing div tags.
            System.Web.UI.WebControls.Literal __ctrl1 = this.__BuildControlLiteralValidation();
            
            #line default
            #line hidden
            @__parser.AddParsedSubObject(__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                    </div>\r\n                "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the cell collection passed in by tr_validation rather than returning a control.
        /// The heading cell is added first and the message cell second, so the row renders as
        /// heading followed by message.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control82(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            
            #line 251 "..\..\panels\panels_computer_video_editconfig.aspx"
            // The heading cell goes in first, giving it the left position when the row renders.
            System.Web.UI.HtmlControls.HtmlTableCell __ctrl1 = this.__BuildControl__control83();
            
            #line default
            #line hidden
            @__ctrl.Add(__ctrl1);
            
            #line 254 "..\..\panels\panels_computer_video_editconfig.aspx"
            // The message cell follows the heading cell, which places it to the right of it.
            System.Web.UI.HtmlControls.HtmlTableCell __ctrl2 = this.__BuildControl__control85();
            
            #line default
            #line hidden
            @__ctrl.Add(__ctrl2);
        }
        
        /// <summary>
        /// Builds the validation table row exposed through tr_validation. The row carries both
        /// validation cells and a style attribute that keeps it hidden when first rendered.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableRow __BuildControltr_validation() {
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            System.IServiceProvider @__activator = System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((System.Web.UI.HtmlControls.HtmlTableRow)(@__activator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTableRow))));
            }
            else {
                @__ctrl = new System.Web.UI.HtmlControls.HtmlTableRow();
            }
            this.tr_validation = @__ctrl;
            
            #line 250 "..\..\panels\panels_computer_video_editconfig.aspx"
            // The row gets an ID so page code can find it and change its style. For the row to
            // appear, its display:none style must be altered or removed after this builder runs.
            @__ctrl.ID = "tr_validation";
            
            #line default
            #line hidden
            
            #line 250 "..\..\panels\panels_computer_video_editconfig.aspx"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
            
            #line default
            #line hidden
            
            #line 250 "..\..\panels\panels_computer_video_editconfig.aspx"
            // The cells are added only after the ID and the hidden style are set on the row, so
            // the row's configuration is complete before its children exist.
            this.__BuildControl__control82(@__ctrl.Cells);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Delete button from the shared button user control and publishes it through
        /// ButtonDelete. Its Click event is connected to ButtonDeleteMediaDistributionClicked.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private ASP.usercontrols_button_ascx __BuildControlButtonDelete() {
            ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__activator = System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((ASP.usercontrols_button_ascx)(@__activator.GetService(typeof(ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new ASP.usercontrols_button_ascx();
            }
            this.ButtonDelete = @__ctrl;
            // InitializeAsUserControl ties the user control to the current page before its
            // properties are set, which a programmatically created user control needs in order to
            // run its own initialization.
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line 260 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.ID = "ButtonDelete";
            
            #line default
            #line hidden
            
            #line 261 "..\..\panels\panels_computer_video_editconfig.aspx"
            // Width, Height and Color are properties of the button user control. All three buttons
            // use a Width of 105 and a Height of 30.
            @__ctrl.Width = 105;
            
            #line default
            #line hidden
            
            #line 262 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 263 "..\..\panels\panels_computer_video_editconfig.aspx"
            // This button gets Color "Red" and ButtonSave gets "Green", while ButtonBack sets no
            // Color at all.
            @__ctrl.Color = "Red";
            
            #line default
            #line hidden
            
            #line 264 "..\..\panels\panels_computer_video_editconfig.aspx"
            // The caption comes from resource key BUTTON_DELETE under the current culture, and a
            // null lookup yields an empty caption.
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_DELETE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 265 "..\..\panels\panels_computer_video_editconfig.aspx"
            // A click on this button on postback raises ButtonDeleteMediaDistributionClicked on
            // this page instance.
            @__ctrl.Click += new System.EventHandler(this.ButtonDeleteMediaDistributionClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Back button, published through ButtonBack. It is configured like ButtonDelete
        /// but has no Color and uses the BUTTON_BACK caption.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private ASP.usercontrols_button_ascx __BuildControlButtonBack() {
            ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__activator = System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((ASP.usercontrols_button_ascx)(@__activator.GetService(typeof(ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new ASP.usercontrols_button_ascx();
            }
            this.ButtonBack = @__ctrl;
            // This button is attached to the page before its properties are set, the same as
            // ButtonDelete.
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line 267 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.ID = "ButtonBack";
            
            #line default
            #line hidden
            
            #line 268 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.Width = 105;
            
            #line default
            #line hidden
            
            #line 269 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 270 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_BACK"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 271 "..\..\panels\panels_computer_video_editconfig.aspx"
            // Click is routed to ButtonBackClicked.
            @__ctrl.Click += new System.EventHandler(this.ButtonBackClicked);
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the Save button, published through ButtonSave, with Color "Green" and the
        /// BUTTON_SAVE caption.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private ASP.usercontrols_button_ascx __BuildControlButtonSave() {
            ASP.usercontrols_button_ascx @__ctrl;
            System.IServiceProvider @__activator = System.Web.HttpRuntime.WebObjectActivator;
            if ((@__activator != null)) {
                @__ctrl = ((ASP.usercontrols_button_ascx)(@__activator.GetService(typeof(ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new ASP.usercontrols_button_ascx();
            }
            this.ButtonSave = @__ctrl;
            // The button is attached to the page first, then its ID, color, size and caption are
            // set.
            @__ctrl.InitializeAsUserControl(this.Page);
            
            #line 273 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.ID = "ButtonSave";
            
            #line default
            #line hidden
            
            #line 274 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.Color = "Green";
            
            #line default
            #line hidden
            
            #line 275 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.Width = 105;
            
            #line default
            #line hidden
            
            #line 276 "..\..\panels\panels_computer_video_editconfig.aspx"
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 277 "..\..\panels\panels_computer_video_editconfig.aspx"
            // The caption comes from resource key BUTTON_SAVE, and an empty string is used if the
            // lookup yields null.
            @__ctrl.Text = System.Convert.ToString(base.GetGlobalResourceObject("Resource", "BUTTON_SAVE"), System.Globalization.CultureInfo.CurrentCulture);
            
            #line default
            #line hidden
            
            #line 278 "..\..\panels\panels_computer_video_editconfig.aspx"
            // Click is routed to ButtonSaveClicked, which page logic can use to read the text
            // boxes and the check box through their fields.
            @__ctrl.Click += new System.EventHandler(this.ButtonSaveClicked);
            
            #line default
            #line hidden
            // The returned button is not yet inside the page's control tree. It joins the tree
            // only when the caller adds it.
            return @__ctrl;
        }
    }
}

#pragma warning restore 1591
