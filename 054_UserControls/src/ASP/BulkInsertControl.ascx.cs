/*
 * Builds the control tree of a one-row bulk-insert user control and writes the client script that
 * drives the row in the browser. The tree holds an UpdatePanel whose template contains two panels.
 * InsertPanel holds a checkbox, a picture, an address label, a description box and a one-row map
 * list. NewMap holds a message label, a name box and a create button. Each build method makes its
 * control, stores it in a field, applies the theme skin and then fixed settings, and nests it
 * under its parent. The string resource is read once into static fields, and FrameworkInitialize
 * hands it to the control before the tree is built. The second namespace holds a factory with
 * creation methods for three zero-config user controls.
 */
namespace ASP
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Web;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;

    /// <summary>
    ///A class representing the BulkInsertControl.ascx user control.
    /// </summary>
    public class usercontrols_zeroconfig_bulkinsertcontrol_ascx : UserControls.ZeroConfig.UserControls_ZeroConfig_BulkInsertControl
    {
        /// <summary>
        /// Static, so it is shared by every instance in the application domain. Once the first
        /// constructor has read the string resource and set this flag, later instances reuse the
        /// stored resource instead of reading it again.
        /// </summary>
        private static bool @__initialized;

        /// <summary>
        /// Holds the result of ReadStringResource. FrameworkInitialize passes it to
        /// SetStringResourcePointer, and the render method's WriteUTF8ResourceString call copies a
        /// fragment of it into the output.
        /// </summary>
        private static object @__stringResource;

        /// <summary>
        /// Default constructor. Initialises the control's virtual path and
        /// resource bindings.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        public usercontrols_zeroconfig_bulkinsertcontrol_ascx()
        {
            // The app-relative path of the .ascx, against which the template control resolves
            // relative URLs.
            this.AppRelativeVirtualPath = "~/UserControls/ZeroConfig/BulkInsertControl.ascx";
            // A constructor always finishes before FrameworkInitialize runs on the same instance,
            // so the shared resource is already loaded when FrameworkInitialize uses it.
            if ((global::ASP.usercontrols_zeroconfig_bulkinsertcontrol_ascx.@__initialized == false))
            {
                global::ASP.usercontrols_zeroconfig_bulkinsertcontrol_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.usercontrols_zeroconfig_bulkinsertcontrol_ascx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Build method for the InsertCheckBox control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.CheckBox __BuildControlInsertCheckBox()
        {
            global::System.Web.UI.WebControls.CheckBox @__ctrl;
            // When WebObjectActivator is set, the control is taken from its GetService; otherwise
            // it is constructed directly. Every web control build method below follows the same
            // choice.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                // The result is cast and used without a null check, so an activator that is set
                // must return an instance of the requested type.
                @__ctrl = ((global::System.Web.UI.WebControls.CheckBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.CheckBox))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.CheckBox();
            }
            // The field is filled before any setting is made. The render method reads this field's
            // ClientID, and the code the class derives from can reach the checkbox through it.
            this.InsertCheckBox = @__ctrl;
            // The skin is applied before the explicit settings, so the width, height and other
            // values set below override any skin values for the same properties.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "InsertCheckBox";
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(20D, global::System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Height = new global::System.Web.UI.WebControls.Unit(20D, global::System.Web.UI.WebControls.UnitType.Pixel);
            global::System.Web.UI.IAttributeAccessor @__extAttrAccessor = ((global::System.Web.UI.IAttributeAccessor)(@__ctrl));
            // Floating left keeps the checkbox on one line with the picture, label, description
            // box and map list that follow it in InsertPanel.
            @__extAttrAccessor.SetAttribute("style", @"float: left;");
            // With AutoPostBack off, ticking the box does not post back. CheckedChanged is raised
            // on the next postback whose posted state differs from the last one, and the client
            // script may already have changed the box by then.
            @__ctrl.AutoPostBack = false;
            @__ctrl.CheckedChanged += new System.EventHandler(this.@InsertCheckBox_OnCheckedChanged);
            return @__ctrl;
        }
        
        /// <summary>
        /// Build method for the ImagePic control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Image __BuildControlImagePic()
        {
            global::System.Web.UI.WebControls.Image @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                @__ctrl = ((global::System.Web.UI.WebControls.Image)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Image))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.Image();
            }
            this.ImagePic = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ImagePic";
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(20D, global::System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Height = new global::System.Web.UI.WebControls.Unit(20D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Build method for the control3 control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl __BuildControl__control3()
        {
            // The plain div is created with new in every case; only the web controls go through
            // WebObjectActivator.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            global::System.Web.UI.IAttributeAccessor @__extAttrAccessor = ((global::System.Web.UI.IAttributeAccessor)(@__ctrl));
            @__extAttrAccessor.SetAttribute("class", @"picture");
            global::System.Web.UI.IAttributeAccessor @__extAttrAccessor0 = ((global::System.Web.UI.IAttributeAccessor)(@__ctrl));
            // A 40px column floated left, wider than the 20px picture it holds.
            @__extAttrAccessor0.SetAttribute("style", @"float: left; width: 40px");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            // Whitespace literals keep the markup spacing around ImagePic, the only server control
            // inside the div.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
                "));
            global::System.Web.UI.WebControls.Image @__ctrl0 = this.__BuildControlImagePic();
            @__parser.AddParsedSubObject(@__ctrl0);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
            "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Build method for the LabelAddress control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label __BuildControlLabelAddress()
        {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            // The render method writes this label's ClientID into the click handler that toggles
            // InsertCheckBox.
            this.LabelAddress = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelAddress";
            @__ctrl.CssClass = "tooltip";
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(200D, global::System.Web.UI.WebControls.UnitType.Pixel);
            global::System.Web.UI.IAttributeAccessor @__extAttrAccessor = ((global::System.Web.UI.IAttributeAccessor)(@__ctrl));
            // With the 200px width, a long address stays on one line and is cut off with an
            // ellipsis instead of wrapping and breaking the 22px row.
            @__extAttrAccessor.SetAttribute("style", @"text-overflow: ellipsis;white-space: nowrap;overflow: hidden;");
            return @__ctrl;
        }
        
        /// <summary>
        /// Build method for the TextBoxDesc control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlTextBoxDesc()
        {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            // The render method writes this box's ClientID into the change handler and the startup
            // check that tick InsertCheckBox when the box holds text.
            this.TextBoxDesc = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxDesc";
            @__ctrl.CssClass = "tooltip";
            // Typing does not post back. The client script reacts to the change event instead and
            // updates the checkbox and row colour in the browser.
            @__ctrl.AutoPostBack = false;
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(280D, global::System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Height = new global::System.Web.UI.WebControls.Unit(20D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Build method for the ListBoxMaps control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxMaps()
        {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                @__ctrl = ((global::System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.ListBox))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            }
            this.ListBoxMaps = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxMaps";
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(250D, global::System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Height = new global::System.Web.UI.WebControls.Unit(25D, global::System.Web.UI.WebControls.UnitType.Pixel);
            // One visible row and single selection make the list render as a one-line select. In
            // the client script an empty value is the choice that reveals NewMap. No items are
            // added here.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.AutoPostBack = false;
            return @__ctrl;
        }
        
        /// <summary>
        /// Build method for the MapDropdown control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Panel __BuildControlMapDropdown()
        {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.MapDropdown = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "MapDropdown";
            global::System.Web.UI.IAttributeAccessor @__extAttrAccessor = ((global::System.Web.UI.IAttributeAccessor)(@__ctrl));
            // Floating left keeps the map list on the same row as the description box.
            @__extAttrAccessor.SetAttribute("style", @"float: left;");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
                "));
            // ListBoxMaps is the only server control in this panel; the literals around it keep
            // the markup spacing.
            global::System.Web.UI.WebControls.ListBox @__ctrl0 = this.__BuildControlListBoxMaps();
            @__parser.AddParsedSubObject(@__ctrl0);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
            "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Build method for the InsertPanel control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Panel __BuildControlInsertPanel()
        {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            // The render method writes this panel's ClientID into the checkbox handler that
            // recolours the row.
            this.InsertPanel = @__ctrl;
            // The panel is created inside the UpdatePanel's template, so this ties it to this user
            // control as its template control.
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "InsertPanel";
            global::System.Web.UI.IAttributeAccessor @__extAttrAccessor = ((global::System.Web.UI.IAttributeAccessor)(@__ctrl));
            // A fixed 22px height keeps each bulk row the same size. The children are floated, and
            // the clear div added last makes the panel enclose them.
            @__extAttrAccessor.SetAttribute("style", @"height: 22px; margin-bottom: 8px;");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
            <div>
                "));
            // The order of AddParsedSubObject calls is the render order: checkbox, picture column,
            // address label, description box, then the map list panel.
            global::System.Web.UI.WebControls.CheckBox @__ctrl0 = this.__BuildControlInsertCheckBox();
            @__parser.AddParsedSubObject(@__ctrl0);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
            </div>

            "));
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
            <div style=""float: left; font-weight: bold; white-space: nowrap; text-overflow: ellipsis;overflow: hidden"">
                "));
            global::System.Web.UI.WebControls.Label @__ctrl2 = this.__BuildControlLabelAddress();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
            </div>
            <div style=""float: left;"">
                "));
            global::System.Web.UI.WebControls.TextBox @__ctrl3 = this.__BuildControlTextBoxDesc();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
            </div>
            "));
            global::System.Web.UI.WebControls.Panel @__ctrl4 = this.__BuildControlMapDropdown();
            @__parser.AddParsedSubObject(@__ctrl4);
            // Clearing both sides ends the floated row so the next content starts below it.
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
            <div style=""clear: both""></div>
        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Build method for the NewMapMessage control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Label __BuildControlNewMapMessage()
        {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            this.NewMapMessage = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "NewMapMessage";
            // A control with Visible false is not rendered at all, so the message reaches the
            // browser only if it is made visible on the server before rendering.
            @__ctrl.Visible = false;
            global::System.Web.UI.IAttributeAccessor @__extAttrAccessor = ((global::System.Web.UI.IAttributeAccessor)(@__ctrl));
            @__extAttrAccessor.SetAttribute("style", @"max-width: 250px !important; padding-top: 5px;");
            @__ctrl.Height = new global::System.Web.UI.WebControls.Unit(40D, global::System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        /// <summary>
        /// Build method for the NewMapName control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.TextBox __BuildControlNewMapName()
        {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                @__ctrl = ((global::System.Web.UI.WebControls.TextBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.TextBox))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            }
            // The name entered here is posted back together with the create button's click.
            this.NewMapName = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "NewMapName";
            @__ctrl.Width = new global::System.Web.UI.WebControls.Unit(170D, global::System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Rows = 1;
            return @__ctrl;
        }
        
        /// <summary>
        /// Build method for the NewMapAdd control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private ASP.usercontrols_button_ascx __BuildControlNewMapAdd()
        {
            ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                @__ctrl = ((ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(ASP.usercontrols_button_ascx))));
            }
            else
            {
                @__ctrl = new ASP.usercontrols_button_ascx();
            }
            this.NewMapAdd = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "NewMapAdd";
            @__ctrl.Width = 80;
            @__ctrl.Height = 20;
            @__ctrl.Color = "Green";
            // The caption comes from the global resource "Resource" under the key BUTTON_CREATE
            // and is converted to a string with the current culture.
            @__ctrl.Text = Convert.ToString(this.GetGlobalResourceObject("Resource", "BUTTON_CREATE"), System.Globalization.CultureInfo.CurrentCulture);
            // Clicking the create button posts back to altaVioAdd_Click.
            @__ctrl.Click += new System.EventHandler(this.@altaVioAdd_Click);
            return @__ctrl;
        }
        
        /// <summary>
        /// Build method for the NewMap control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.WebControls.Panel __BuildControlNewMap()
        {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            // The render method refers to this panel by ClientID many times; it is the block the
            // script fades in and out.
            this.NewMap = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "NewMap";
            // Server-side the panel is always rendered. It stays hidden in the browser through the
            // CSS below until the script reveals it.
            @__ctrl.Visible = true;
            global::System.Web.UI.IAttributeAccessor @__extAttrAccessor = ((global::System.Web.UI.IAttributeAccessor)(@__ctrl));
            // Starting at position absolute and visibility hidden takes the panel out of the
            // layout. The script treats position absolute as the hidden state: showing sets
            // position to inherit, and the fade-out callback sets absolute again.
            @__extAttrAccessor.SetAttribute("style", @"visibility: hidden; position: absolute; height: auto; margin-bottom: 15px !important; margin-left: 170px");
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
            "));
            global::System.Web.UI.WebControls.Label @__ctrl0 = this.__BuildControlNewMapMessage();
            @__parser.AddParsedSubObject(@__ctrl0);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
            <div style=""float: right; margin-right: 20px;"">
                "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.__BuildControlNewMapName();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
                "));
            ASP.usercontrols_button_ascx @__ctrl2 = this.__BuildControlNewMapAdd();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl(@"
            </div>
            <div style=""clear: both""></div>
        "));
            return @__ctrl;
        }
        
        /// <summary>
        /// Build method for the  control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control2(System.Web.UI.Control @__ctrl)
        {
            // Fills the UpdatePanel's template container. InsertPanel is added first and NewMap
            // second, and the render method depends on that order through Controls[0] and
            // Controls[1].
            global::System.Web.UI.WebControls.Panel @__ctrl0 = this.__BuildControlInsertPanel();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl0);
            global::System.Web.UI.WebControls.Panel @__ctrl1 = this.__BuildControlNewMap();
            @__parser.AddParsedSubObject(@__ctrl1);
            // Once a render delegate is set, the container renders through __Render__control2
            // instead of rendering its children itself. The two panels stay in the Controls
            // collection for state and events but are written out explicitly by index.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.__Render__control2));
        }
        
        /// <summary>
        /// Render method for the  control outer HTML.
        /// </summary>
        private void __Render__control2(System.Web.UI.HtmlTextWriter __w, System.Web.UI.Control parameterContainer)
        {
            // Writes a script block, then the two panels inside a table row. The script defines a
            // BindEvents function whose name and selectors are built from the ClientIDs of this
            // control and its children.
            __w.Write("\r\n\r\n        <script type=\"text/javascript\">\r\n\r\n            function Bi" +
                    "ndEvents");
            // Appending this control's ClientID gives each instance on the page its own BindEvents
            // function, so several bulk rows do not overwrite one another's function.
            __w.Write(this.ClientID);
            __w.Write("() {\r\n                //Bind the Textbox and Dropdown \"change\" to check their" +
                    " statuses.\r\n                $(\'#");
            // Description change: any non-empty value ticks the checkbox and an empty one clears
            // it; the checkbox change handler then runs. Typing "abc" ticks the box and the row
            // turns #4F5D65.
            __w.Write(this.TextBoxDesc.ClientID);
            __w.Write("\').bind(\"change\", function() {\r\n                    if ($(\'#");
            __w.Write(this.TextBoxDesc.ClientID);
            __w.Write("\').val() !== \"\") {\r\n                        $(\'#");
            __w.Write(this.InsertCheckBox.ClientID);
            __w.Write("\').prop(\'checked\', true);\r\n                    } else {\r\n                      " +
                    "  $(\'#");
            __w.Write(this.InsertCheckBox.ClientID);
            __w.Write("\').prop(\'checked\', false);\r\n                    }\r\n                    $(\'#");
            __w.Write(this.InsertCheckBox.ClientID);
            __w.Write("\').trigger(\"change\");\r\n                });\r\n\r\n                $(\'#");
            // Clicking the address label flips the checkbox. It then triggers change, because
            // setting the checked property from script does not raise the event.
            __w.Write(this.LabelAddress.ClientID);
            __w.Write("\').bind(\"click\", function() {\r\n                    $(\'#");
            __w.Write(this.InsertCheckBox.ClientID);
            __w.Write("\').prop(\'checked\', !$(\'#");
            __w.Write(this.InsertCheckBox.ClientID);
            __w.Write("\').prop(\'checked\'));\r\n                    $(\'#");
            __w.Write(this.InsertCheckBox.ClientID);
            __w.Write("\').trigger(\"change\");\r\n                });\r\n\r\n                $(\'#");
            // Map change: an empty value fades NewMap in, setting position inherit and animating
            // opacity from 0.1 to 1.0 over 400 ms. Any other value fades it out only if its
            // position is not absolute, so choosing a map while NewMap is still hidden does
            // nothing.
            __w.Write(this.ListBoxMaps.ClientID);
            __w.Write("\').bind(\"change\", function() {\r\n                    if ($(\'#");
            __w.Write(this.ListBoxMaps.ClientID);
            __w.Write("\').val() === \"\") {\r\n                        $(\'#");
            __w.Write(this.NewMap.ClientID);
            __w.Write("\').fadeIn();\r\n                        $(\'#");
            __w.Write(this.NewMap.ClientID);
            __w.Write("\').css(\'position\', \'inherit\').css({ opacity: 0.1, visibility: \"visible\" }).an" +
                    "imate({ opacity: 1.0 }, 400);\r\n                    } else {\r\n                       " +
                    " //only fade out if there is something to fade out....\r\n                        if " +
                    "($(\'#");
            // Position absolute marks NewMap as already hidden, so the fade-out is skipped in that
            // case.
            __w.Write(this.NewMap.ClientID);
            __w.Write("\').css(\'position\') !== \'absolute\') {\r\n                            $(\'#");
            __w.Write(this.NewMap.ClientID);
            __w.Write("\').css(\'position\', \'inherit\').css({ opacity: 1, visibility: \"visible\" })." +
                    "animate({ opacity: 0 }, 400);\r\n                            $(\'#");
            __w.Write(this.NewMap.ClientID);
            // The fade-out callback sets position absolute again, which returns the panel to the
            // hidden state the next change checks for.
            __w.Write("\').fadeOut(\'slow\', function () {\r\n                                $(\'#");
            __w.Write(this.NewMap.ClientID);
            __w.Write("\').css(\'position\', \'absolute\');\r\n                            });\r\n             " +
                    "           }\r\n                    }\r\n                });\r\n\r\n                $(\'" +
                    "#");
            // Checkbox change: a ticked box colours InsertPanel #4F5D65; the unticked branch
            // continues in the resource fragment written next.
            __w.Write(this.InsertCheckBox.ClientID);
            __w.Write("\').bind(\"change\", function () {\r\n                   \r\n                    if ($(\'" +
                    "#");
            __w.Write(this.InsertCheckBox.ClientID);
            __w.Write("\').is(\":checked\")) {\r\n                        $(\'#");
            __w.Write(this.InsertPanel.ClientID);
            __w.Write("\').css(\'background-color\', \'#4F5D65\');\r\n                    } else {\r\n                 " +
                    "       $(\'#");
            __w.Write(this.InsertPanel.ClientID);
            // Copies a fragment of the string resource set in FrameworkInitialize into the script,
            // between InsertPanel's ClientID and TextBoxDesc's ClientID. The pointer must be set
            // before rendering, or there is nothing to copy from.
            this.WriteUTF8ResourceString(__w, 0, 259, true);
            __w.Write(this.TextBoxDesc.ClientID);
            // At bind time a description that already holds text triggers the checkbox change, so
            // the row colour matches the posted state after a reload.
            __w.Write("\').val() !== \"\") {\r\n                    $(\'#");
            __w.Write(this.InsertCheckBox.ClientID);
            __w.Write("\').trigger(\"change\");\r\n                }\r\n            }\r\n\r\n            //todo not" +
                    " used anymore\r\n            function CheckStatus");
            __w.Write(this.ClientID);
            __w.Write("() {\r\n                //Description Textbox\r\n                if ($(\'#");
            __w.Write(this.TextBoxDesc.ClientID);
            __w.Write("\').val() !== \"\") {\r\n                    $(\'#");
            __w.Write(this.InsertPanel.ClientID);
            __w.Write("\').css(\'background-color\', \'#4F5D65\');\r\n                    $(\'#");
            __w.Write(this.InsertCheckBox.ClientID);
            __w.Write("\').prop(\'checked\', true);\r\n                } else {\r\n                    $(\'#");
            __w.Write(this.InsertPanel.ClientID);
            __w.Write("\').css(\'background-color\', \'#182A34\');\r\n                    $(\'#");
            __w.Write(this.InsertCheckBox.ClientID);
            __w.Write("\').prop(\'checked\', false);\r\n                }\r\n              \r\n\r\n                //Ma" +
                    "p Selection Dropdown\r\n                if ($(\'#");
            __w.Write(this.ListBoxMaps.ClientID);
            __w.Write("\').val() === \"\") {\r\n                    $(\'#");
            __w.Write(this.NewMap.ClientID);
            __w.Write("\').fadeIn();\r\n                    $(\'#");
            __w.Write(this.NewMap.ClientID);
            __w.Write("\').css(\'position\', \'inherit\').css({ opacity: 0.1, visibility: \"visible\" }).an" +
                    "imate({ opacity: 1.0 }, 400);\r\n                } else {\r\n                    //o" +
                    "nly fade out if there is something to fade out....\r\n                    if ($(\'" +
                    "#");
            __w.Write(this.NewMap.ClientID);
            __w.Write("\').css(\'position\') !== \'absolute\') {\r\n                        $(\'#");
            __w.Write(this.NewMap.ClientID);
            __w.Write("\').css(\'position\', \'inherit\').css({ opacity: 1, visibility: \"visible\" }).an" +
                    "imate({ opacity: 0 }, 400);\r\n                        $(\'#");
            __w.Write(this.NewMap.ClientID);
            __w.Write("\').fadeOut(\'slow\', function() {\r\n                            $(\'#");
            __w.Write(this.NewMap.ClientID);
            __w.Write("\').css(\'position\', \'absolute\');\r\n                        });\r\n                  " +
                    "  }\r\n                }\r\n            }\r\n            \r\n            $(function() {\r\n   " +
                    "             BindEvents");
            // BindEvents runs once the document is ready, so the elements it selects by ID already
            // exist.
            __w.Write(this.ClientID);
            __w.Write("();\r\n            });\r\n\r\n            Sys.WebForms.PageRequestManager.getInstance().ad" +
                    "d_endRequest(function() {\r\n                // re-bind your jQuery events here\r\n     " +
                    "           BindEvents");
            __w.Write(this.ClientID);
            __w.Write("();\r\n            });\r\n\r\n        </script>\r\n        \r\n        <table>\r\n         " +
                    "   <tr>\r\n\r\n        ");
            // Controls[0] is InsertPanel and Controls[1] is NewMap, following the order in
            // __BuildControl__control2; changing that order would change which panel renders here.
            parameterContainer.Controls[0].RenderControl(__w);
            __w.Write("\r\n\r\n\r\n        ");
            parameterContainer.Controls[1].RenderControl(__w);
            __w.Write("\r\n      </tr>\r\n        </table>\r\n    ");
        }
        
        /// <summary>
        /// Build method for the BulkSingleUpdate control.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.UpdatePanel __BuildControlBulkSingleUpdate()
        {
            global::System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else
            {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.BulkSingleUpdate = @__ctrl;
            // The template is stored, not built here. The panels and child controls are created
            // when the UpdatePanel instantiates its template, so their fields stay null until
            // then.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.__BuildControl__control2));
            @__ctrl.ID = "BulkSingleUpdate";
            // Conditional mode, as the code file's Update calls need (on an Always panel they throw).
            // The page's UpdatePanel1 around the rows still refreshes this panel on every
            // asynchronous postback. Each refresh is followed by the rebind in endRequest.
            @__ctrl.UpdateMode = global::System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        /// <summary>
        /// Build method for the current control tree.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlTree(usercontrols_zeroconfig_bulkinsertcontrol_ascx @__ctrl)
        {
            // The UpdatePanel is the only direct child of this control; everything else lives in
            // its template.
            global::System.Web.UI.UpdatePanel @__ctrl0 = this.__BuildControlBulkSingleUpdate();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl0);
        }
        
        /// <summary>
        /// Framework initialization method.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize()
        {
            // Base initialisation runs first. The string resource pointer is set next, at offset
            // 0, so the render method can copy from it. The tree is built last.
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.usercontrols_zeroconfig_bulkinsertcontrol_ascx.@__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}

namespace __ASP
{
    using System;
    using System.Web;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.ComponentModel;
    using System.Drawing;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    
    /// <summary>
    /// A class for fast instantiation of controls and pages.
    /// </summary>
    internal class FastObjectFactory_app_web_cj32aarm
    {
        /// <summary>
        /// A private constructor, so the class is never instantiated; its creation methods are
        /// static.
        /// </summary>
        private FastObjectFactory_app_web_cj32aarm()
        {
        }
        
        /// <summary>
        /// A fast object creation method for ASP.usercontrols_zeroconfig_newdevicecontrol_ascx.
        /// </summary>
        private static object Create_ASP_usercontrols_zeroconfig_newdevicecontrol_ascx()
        {
            // Returns the new control typed as object, so a caller must cast it. As in the build
            // methods, the activator is used when set and the constructor otherwise.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                return global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(ASP.usercontrols_zeroconfig_newdevicecontrol_ascx));
            }
            return new ASP.usercontrols_zeroconfig_newdevicecontrol_ascx();
        }
        
        /// <summary>
        /// A fast object creation method for ASP.usercontrols_zeroconfig_newnumbereddevicecontrol_ascx.
        /// </summary>
        private static object Create_ASP_usercontrols_zeroconfig_newnumbereddevicecontrol_ascx()
        {
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                return global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(ASP.usercontrols_zeroconfig_newnumbereddevicecontrol_ascx));
            }
            return new ASP.usercontrols_zeroconfig_newnumbereddevicecontrol_ascx();
        }
        
        /// <summary>
        /// A fast object creation method for ASP.usercontrols_zeroconfig_bulkinsertcontrol_ascx.
        /// </summary>
        private static object Create_ASP_usercontrols_zeroconfig_bulkinsertcontrol_ascx()
        {
            // Creates the bulk-insert control defined above. Its constructor loads the shared
            // string resource on first use.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null))
            {
                return global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(ASP.usercontrols_zeroconfig_bulkinsertcontrol_ascx));
            }
            return new ASP.usercontrols_zeroconfig_bulkinsertcontrol_ascx();
        }
    }
}
