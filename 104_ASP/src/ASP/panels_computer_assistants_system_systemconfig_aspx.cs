/*
 * Builds and renders a system configuration page from a fixed tree of controls. The constructor
 * sets the page's virtual path. Only the first instance loads the shared string resource and the
 * wrapped file dependencies into static fields. FrameworkInitialize then builds the tree from the
 * top down: a head with a title and a stylesheet link, and a form holding a ScriptManager and an
 * UpdatePanel. The UpdatePanel's content template adds a title element and a content element with
 * text boxes, literals, a placeholder and buttons. Each builder stores its control in an inherited
 * field and wires button clicks to inherited handlers. The head and content elements render
 * through delegates that write fixed text between children picked by index, so the order in which
 * builders add children must match those indexes.
 */
namespace ASP {
    using System.Diagnostics;
    using System.Resources;
    using System.Runtime.CompilerServices;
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
    
    
    /// <summary>
    /// Serves the request as an IHttpHandler and inherits the page's fields and click handlers.
    /// Every builder below assigns one of those inherited fields, so page code reaches the same
    /// control objects that get rendered.
    /// </summary>
    public class panels_computer_assistants_system_systemconfig_aspx : global::Panels_Computer_Assistants_System_SystemConfig, System.Web.IHttpHandler {
        
        /// <summary>
        /// Stays false until the first constructor has filled the two static fields below. Once it
        /// is true, later instances skip that work and share the objects already stored.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Handle to the page's string resource, read once by the first constructor.
        /// FrameworkInitialize passes it to SetStringResourcePointer, and the
        /// WriteUTF8ResourceString calls in __Render__control2 copy byte slices out of it.
        /// </summary>
        private static object @__stringResource;
        
        /// <summary>
        /// Wrapped form of the six dependency paths gathered in the constructor. It is shared by
        /// all instances, and FrameworkInitialize registers it on each one.
        /// </summary>
        private static object @__fileDependencies;
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        public panels_computer_assistants_system_systemconfig_aspx() {
            // Runs on every construction, before the virtual path is set and before the one-time
            // static setup.
            AppStartup.Initializer.Initialize();
            // Set on every instance, not just the first, because it is per-instance page state
            // rather than part of the shared static data.
            this.AppRelativeVirtualPath = StringTable.Lookup.Get(5884);
            // The one-time setup runs only while the flag is still false. The flag is set as the
            // last step, after both static fields hold their values, so an instance that finds it
            // true can use both fields.
            if ((panels_computer_assistants_system_systemconfig_aspx.@__initialized == false)) {
                // ReadStringResource supplies the resource that __Render__control2 later slices
                // with offsets and lengths. Storing it statically avoids reading it again for each
                // request.
                panels_computer_assistants_system_systemconfig_aspx.@__stringResource = this.ReadStringResource();
                string[] dependencies;
                // Exactly six slots, indexes 0 to 5. Every slot is filled from the string table
                // before the whole array is wrapped in one call.
                dependencies = new string[6];
                dependencies[0] = StringTable.Lookup.Get(5994);
                dependencies[1] = StringTable.Lookup.Get(6104);
                dependencies[2] = StringTable.Lookup.Get(6220);
                dependencies[3] = StringTable.Lookup.Get(6276);
                dependencies[4] = StringTable.Lookup.Get(6338);
                dependencies[5] = StringTable.Lookup.Get(6394);
                // GetWrappedFileDependencies turns the plain path array into the form that
                // AddWrappedFileDependencies accepts in FrameworkInitialize.
                panels_computer_assistants_system_systemconfig_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                // Set only after both statics are assigned, which is the order the guard above
                // relies on.
                panels_computer_assistants_system_systemconfig_aspx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Creates the page title element with one literal text child. The child goes in through
        /// IParserAccessor.AddParsedSubObject, the same route parsed markup content takes, so it
        /// becomes an ordinary child control. __BuildControl__control3 adds this title as the
        /// head's child 0.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private HtmlTitle @__BuildControl__control4() {
            HtmlTitle @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 1 "1_"
            // The title's only content is this literal, so changing the title text means changing
            // this one child.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringTable.Lookup.Get(6456)));
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the stylesheet link and stores it in AltaVioStyleSheet, which lets page code
        /// change it before rendering. It gets an ID, two attributes set through
        /// IAttributeAccessor, and an Href. __BuildControl__control3 adds it as the head's child 1.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private HtmlLink @__BuildControl__control5() {
            HtmlLink @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
            #line default
            #line hidden
            
            #line 1 "1_"
            // The field is assigned right after construction, so it refers to the same object that
            // gets its ID, attributes and Href below.
            this.AltaVioStyleSheet = @__ctrl;
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(6536);
            #line default
            #line hidden
            
            #line 1 "1_"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(StringTable.Lookup.Get(6574), StringTable.Lookup.Get(6584));
            #line default
            #line hidden
            
            #line 1 "1_"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(StringTable.Lookup.Get(6608), StringTable.Lookup.Get(6620));
            #line default
            #line hidden
            
            #line 1 "1_"
            // Href is set last and is a fixed string-table value. Page code can override it later
            // through AltaVioStyleSheet.
            @__ctrl.Href = StringTable.Lookup.Get(6640);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the head. The title becomes child 0 and the link child 1, which are the exact
        /// indexes __Render__control3 renders. Adding or reordering children here without changing
        /// that method would render the wrong control or fail on a missing index.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private HtmlHead @__BuildControl__control3() {
            HtmlHead @__ctrl;
            #line 1 "1_"
            // The HtmlHead is built with a tag name taken from the string table rather than the
            // default constructor.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlHead(StringTable.Lookup.Get(6688));
            #line default
            #line hidden
            
            #line 1 "1_"
            HtmlTitle @__ctrl1;
            #line default
            #line hidden
            // The title is built first, so it lands at index 0 of the head's controls.
            @__ctrl1 = this.@__BuildControl__control4();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 1 "1_"
            // Adds the title to the head's collection, giving it index 0.
            @__parser.AddParsedSubObject(@__ctrl1);
            #line default
            #line hidden
            
            #line 1 "1_"
            HtmlLink @__ctrl2;
            #line default
            #line hidden
            // The link is built second, so it lands at index 1.
            @__ctrl2 = this.@__BuildControl__control5();
            
            #line 1 "1_"
            // Adds the link to the head's collection, giving it index 1.
            @__parser.AddParsedSubObject(@__ctrl2);
            #line default
            #line hidden
            
            #line 1 "1_"
            // After this call the head's children are written by __Render__control3, which renders
            // only indexes 0 and 1 and writes fixed text around them. Any further child would not
            // appear unless that method renders it.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Render__control3));
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Writes the head's contents. parameterContainer is the head itself, so Controls[0] is the
        /// title and Controls[1] the link. Fixed text follows them, with two resolved URLs written
        /// into that text. Every text piece comes from the string table by key.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__Render__control3(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            
            #line 1 "1_"
            // Renders index 0, the title added first by __BuildControl__control3.
            parameterContainer.Controls[0].RenderControl(@__w);
            #line default
            #line hidden
            
            #line 1 "1_"
            // Renders index 1, the stylesheet link.
            parameterContainer.Controls[1].RenderControl(@__w);
            #line default
            #line hidden
            // Fixed text written directly to the output. It is not a control, so page code cannot
            // change it.
            @__w.Write(StringTable.Lookup.Get(6700));
            
            #line 20 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            // ResolveUrl turns an application-relative path into one the browser can use from this
            // page. The URL written here therefore stays correct wherever the application is
            // hosted.
            @__w.Write(this.Page.ResolveUrl(StringTable.Lookup.Get(6788)));
            
            #line default
            #line hidden
            // Fixed text between the two resolved URLs.
            @__w.Write(StringTable.Lookup.Get(6832));
            
            #line 24 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            // Second resolved URL, handled the same way as the first.
            @__w.Write(this.Page.ResolveUrl(StringTable.Lookup.Get(6944)));
            
            #line default
            #line hidden
            // Closing text for the head contents.
            @__w.Write(StringTable.Lookup.Get(7004));
        }
        
        /// <summary>
        /// Creates the ScriptManager and stores it in MainScriptManager. __BuildControl__control6
        /// adds it to the form ahead of the UpdatePanel. An UpdatePanel needs a ScriptManager on
        /// the page for partial updates, so this order must be kept.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private ScriptManager @__BuildControl__control8() {
            ScriptManager @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.ScriptManager();
            #line default
            #line hidden
            
            #line 1 "1_"
            this.MainScriptManager = @__ctrl;
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(7036);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds a generic element whose tag comes from the string table and stores it in the
        /// title field. It gets an ID and one literal child. TemplateControl is pointed at this
        /// page explicitly. __BuildControl__control2 places this element inside the UpdatePanel's
        /// template, before the content element.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private HtmlGenericControl @__BuildControl__control10() {
            HtmlGenericControl @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(StringTable.Lookup.Get(7074));
            #line default
            #line hidden
            this.title = @__ctrl;
            
            #line 1 "1_"
            // The element's TemplateControl is set to this page before its ID is assigned.
            @__ctrl.TemplateControl = this;
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(7084);
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 1 "1_"
            // The element's text is this single literal child.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringTable.Lookup.Get(7098)));
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Single-line text box stored in TextBoxOwner. It becomes child 0 of the content element.
        /// The stylesheet skin is applied first, so the ID and the attribute set afterwards take
        /// precedence over any skin values.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private TextBox @__BuildControl__control12() {
            TextBox @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            #line default
            #line hidden
            this.TextBoxOwner = @__ctrl;
            
            #line 1 "1_"
            // Applies the page's style sheet skin before anything else is set. Moving this call
            // below the property assignments would let the skin overwrite them.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line default
            #line hidden
            
            #line 1 "1_"
            // The ID is set after the skin so the skin cannot replace it.
            @__ctrl.ID = StringTable.Lookup.Get(7140);
            #line default
            #line hidden
            
            #line 1 "1_"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(StringTable.Lookup.Get(7168), StringTable.Lookup.Get(7182));
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Text box stored in TextBoxLocation, child 1 of the content element. Unlike the other
        /// text boxes, it is multi-line with four visible rows, and it also has one extra attribute
        /// set.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private TextBox @__BuildControl__control13() {
            TextBox @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            #line default
            #line hidden
            this.TextBoxLocation = @__ctrl;
            
            #line 1 "1_"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(7208);
            #line default
            #line hidden
            
            #line 1 "1_"
            // MultiLine makes the box render as a text area instead of a single-line input, which
            // is what makes the Rows value below take effect.
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine;
            #line default
            #line hidden
            
            #line 1 "1_"
            // Four visible rows. It only sets the height of the box, not how much text it accepts.
            @__ctrl.Rows = 4;
            #line default
            #line hidden
            
            #line 1 "1_"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(StringTable.Lookup.Get(7242), StringTable.Lookup.Get(7256));
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Single-line text box stored in TextBoxLocCode, child 2 of the content element. The skin
        /// is applied first, then the ID and one attribute.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private TextBox @__BuildControl__control14() {
            TextBox @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            #line default
            #line hidden
            this.TextBoxLocCode = @__ctrl;
            
            #line 1 "1_"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(7282);
            #line default
            #line hidden
            
            #line 1 "1_"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(StringTable.Lookup.Get(7314), StringTable.Lookup.Get(7328));
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Single-line text box stored in TextBoxPosLongitude, child 3 of the content element. It
        /// is built the same way as the other plain text boxes.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private TextBox @__BuildControl__control15() {
            TextBox @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            #line default
            #line hidden
            this.TextBoxPosLongitude = @__ctrl;
            
            #line 1 "1_"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(7354);
            #line default
            #line hidden
            
            #line 1 "1_"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(StringTable.Lookup.Get(7396), StringTable.Lookup.Get(7410));
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Single-line text box stored in TextBoxPosLatitude, child 4 of the content element. Note
        /// that it follows longitude, so longitude is rendered before latitude.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private TextBox @__BuildControl__control16() {
            TextBox @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            #line default
            #line hidden
            this.TextBoxPosLatitude = @__ctrl;
            
            #line 1 "1_"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(7436);
            #line default
            #line hidden
            
            #line 1 "1_"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(StringTable.Lookup.Get(7476), StringTable.Lookup.Get(7490));
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Empty placeholder stored in PlaceHolderNetworkInterfaces, child 5 of the content
        /// element. It is given no children here, so anything it shows must be added through that
        /// field before rendering.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private PlaceHolder @__BuildControl__control17() {
            PlaceHolder @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.WebControls.PlaceHolder();
            #line default
            #line hidden
            this.PlaceHolderNetworkInterfaces = @__ctrl;
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(7516);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Literal stored in LiteralSystemVersion, child 6 of the content element. No Text is set
        /// here, so it renders only what page code assigns through the field.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private Literal @__BuildControl__control19() {
            Literal @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.WebControls.Literal();
            #line default
            #line hidden
            this.LiteralSystemVersion = @__ctrl;
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(7576);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Literal stored in LiteralDotNetVersion, child 7 of the content element. Its Text is
        /// likewise left for page code to assign.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private Literal @__BuildControl__control20() {
            Literal @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.WebControls.Literal();
            #line default
            #line hidden
            this.LiteralDotNetVersion = @__ctrl;
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(7620);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Literal stored in LiteralSerialNumber, child 8 of the content element. It renders empty
        /// unless page code sets its Text.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private Literal @__BuildControl__control21() {
            Literal @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.WebControls.Literal();
            #line default
            #line hidden
            this.LiteralSerialNumber = @__ctrl;
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(7664);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Text box stored in TextBoxSystemTimeHour, child 9 of the content element. It is fixed at
        /// 20 pixels wide and gets one extra attribute.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private TextBox @__BuildControl__control22() {
            TextBox @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            #line default
            #line hidden
            this.TextBoxSystemTimeHour = @__ctrl;
            
            #line 1 "1_"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(7706);
            #line default
            #line hidden
            
            #line 1 "1_"
            // A Unit of 20 with UnitType.Pixel, a fixed width that does not depend on the
            // surrounding layout.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(20, System.Web.UI.WebControls.UnitType.Pixel);
            #line default
            #line hidden
            
            #line 1 "1_"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(StringTable.Lookup.Get(7752), StringTable.Lookup.Get(7766));
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Text box stored in TextBoxSystemTimeMinute, child 10 of the content element. Like the
        /// hour box it is 20 pixels wide, but it gets no extra attribute.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private TextBox @__BuildControl__control23() {
            TextBox @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            #line default
            #line hidden
            this.TextBoxSystemTimeMinute = @__ctrl;
            
            #line 1 "1_"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(7812);
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(20, System.Web.UI.WebControls.UnitType.Pixel);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Button user control stored in ButtonSetSystemTime, child 11 of the content element. It
        /// is 70 by 25, has a text size and a label, and its Click raises SetSystemTimeClicked.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControl__control24() {
            usercontrols_button_ascx @__ctrl;
            #line 1 "1_"
            // Created directly with new, so it has no content of its own until
            // InitializeAsUserControl runs on the next statement.
            @__ctrl = new usercontrols_button_ascx();
            #line default
            #line hidden
            this.ButtonSetSystemTime = @__ctrl;
            
            #line 1 "1_"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            #line default
            #line hidden
            
            #line 1 "1_"
            // The ID is assigned after initialization and before the size and text properties.
            @__ctrl.ID = StringTable.Lookup.Get(7862);
            #line default
            #line hidden
            
            #line 33 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx.cs"
            // Width and Height here are plain integers on the user control, not Unit values like
            // the text box widths: 70 wide and 25 high.
            @__ctrl.Width = 70;
            
            #line default
            #line hidden
            
            #line 34 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx.cs"
            @__ctrl.Height = 25;
            
            #line default
            #line hidden
            
            #line 35 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx.cs"
            @__ctrl.TextSize = StringTable.Lookup.Get(7904);
            
            #line default
            #line hidden
            
            #line 36 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx.cs"
            @__ctrl.Text = StringTable.Lookup.Get(7912);
            
            #line default
            #line hidden
            
            #line 1 "1_"
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute(StringTable.Lookup.Get(7934), StringTable.Lookup.Get(7948));
            #line default
            #line hidden
            
            #line 37 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx.cs"
            // Subscribes the inherited handler. The control exists on every request, so the
            // handler is wired on every request.
            @__ctrl.Click += this.SetSystemTimeClicked;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Button user control stored in ButtonCheckLicense, child 12 of the content element. It is
        /// 125 by 30 and its Click raises ButtonCheckLicenseClicked. It is built and wired on every
        /// request, but __Render__control2 writes it only when Visi2Helper.IsDebug is true.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControl__control25() {
            usercontrols_button_ascx @__ctrl;
            #line 1 "1_"
            @__ctrl = new usercontrols_button_ascx();
            #line default
            #line hidden
            this.ButtonCheckLicense = @__ctrl;
            
            #line 1 "1_"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(7994);
            #line default
            #line hidden
            
            #line 41 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx.cs"
            @__ctrl.Text = StringTable.Lookup.Get(8034);
            
            #line default
            #line hidden
            
            #line 42 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx.cs"
            @__ctrl.Width = 125;
            
            #line default
            #line hidden
            
            #line 43 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx.cs"
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 44 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx.cs"
            // The handler is attached even though the button may not be rendered. When IsDebug is
            // false it still sits in the tree with this subscription.
            @__ctrl.Click += this.ButtonCheckLicenseClicked;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Button user control stored in ButtonVideoServerNew. It is 150 by 40 with a label, a
        /// color and a text size, and its Click raises ButtonVideoServerNew_Click. It is placed
        /// inside DivVideoServerNew rather than directly in the content element.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControl__control27() {
            usercontrols_button_ascx @__ctrl;
            #line 1 "1_"
            @__ctrl = new usercontrols_button_ascx();
            #line default
            #line hidden
            this.ButtonVideoServerNew = @__ctrl;
            
            #line 1 "1_"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(8064);
            #line default
            #line hidden
            
            #line 275 "1_"
            // Its size, 150 by 40, matches the old-server button so the two render at the same
            // size.
            @__ctrl.Width = 150;
            
            #line default
            #line hidden
            
            #line 276 "1_"
            @__ctrl.Height = 40;
            
            #line default
            #line hidden
            
            #line 274 "1_"
            @__ctrl.Text = StringTable.Lookup.Get(8108);
            
            #line default
            #line hidden
            
            #line 278 "1_"
            // Color and TextSize come from the string table. Only this button, the old-server
            // button and ButtonSave set a Color here.
            @__ctrl.Color = StringTable.Lookup.Get(8172);
            
            #line default
            #line hidden
            
            #line 277 "1_"
            @__ctrl.TextSize = StringTable.Lookup.Get(8188);
            
            #line default
            #line hidden
            
            #line 279 "1_"
            // Wires the click to the inherited handler.
            @__ctrl.Click += this.ButtonVideoServerNew_Click;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the element stored in DivVideoServerNew, child 13 of the content element. Its
        /// children are a literal, the new-server button and another literal, in that order. It
        /// sets no render delegate, so those three children render in the order they were added.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private HtmlGenericControl @__BuildControl__control26() {
            HtmlGenericControl @__ctrl;
            #line 1 "1_"
            // The element's tag name comes from the string table.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(StringTable.Lookup.Get(8196));
            #line default
            #line hidden
            this.DivVideoServerNew = @__ctrl;
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(8206);
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 1 "1_"
            // Literal text placed before the button inside this element.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringTable.Lookup.Get(8244)));
            #line default
            #line hidden
            
            #line 1 "1_"
            usercontrols_button_ascx @__ctrl1;
            #line default
            #line hidden
            // The button is built here, which is also when ButtonVideoServerNew is assigned.
            @__ctrl1 = this.@__BuildControl__control27();
            
            #line 1 "1_"
            // The button goes in as the element's second child.
            @__parser.AddParsedSubObject(@__ctrl1);
            #line default
            #line hidden
            
            #line 1 "1_"
            // Trailing literal after the button.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringTable.Lookup.Get(8700)));
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Button user control stored in ButtonVideoServerOld. It mirrors the new-server button:
        /// 150 by 40, with its own label, color and text size. Its Click raises
        /// ButtonVideoServerOld_Click.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControl__control28() {
            usercontrols_button_ascx @__ctrl;
            #line 1 "1_"
            @__ctrl = new usercontrols_button_ascx();
            #line default
            #line hidden
            this.ButtonVideoServerOld = @__ctrl;
            
            #line 1 "1_"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(8748);
            #line default
            #line hidden
            
            #line 299 "1_"
            @__ctrl.Width = 150;
            
            #line default
            #line hidden
            
            #line 300 "1_"
            @__ctrl.Height = 40;
            
            #line default
            #line hidden
            
            #line 298 "1_"
            @__ctrl.Text = StringTable.Lookup.Get(8792);
            
            #line default
            #line hidden
            
            #line 302 "1_"
            @__ctrl.Color = StringTable.Lookup.Get(8870);
            
            #line default
            #line hidden
            
            #line 301 "1_"
            @__ctrl.TextSize = StringTable.Lookup.Get(8886);
            
            #line default
            #line hidden
            
            #line 303 "1_"
            // Wires the click to the inherited handler.
            @__ctrl.Click += this.ButtonVideoServerOld_Click;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the element stored in DivVideoServerOld, child 14 of the content element. It
        /// holds a literal, the old-server button and a literal, and renders them in added order
        /// because no render delegate is set.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private HtmlGenericControl @__BuildControl__control29() {
            HtmlGenericControl @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(StringTable.Lookup.Get(8894));
            #line default
            #line hidden
            this.DivVideoServerOld = @__ctrl;
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(8904);
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringTable.Lookup.Get(8942)));
            #line default
            #line hidden
            
            #line 1 "1_"
            usercontrols_button_ascx @__ctrl1;
            #line default
            #line hidden
            // The button is built here, which is also when ButtonVideoServerOld is assigned.
            @__ctrl1 = this.@__BuildControl__control28();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl1);
            #line default
            #line hidden
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringTable.Lookup.Get(9328)));
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// A standard Button stored in ButtonReboot, child 15 of the content element. Unlike the
        /// user-control buttons, it takes the stylesheet skin first and has no size or text set
        /// here. Its Click raises ButtonReboot_OnClick.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private Button @__BuildControl__control30() {
            Button @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.WebControls.Button();
            #line default
            #line hidden
            this.ButtonReboot = @__ctrl;
            
            #line 1 "1_"
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(9376);
            #line default
            #line hidden
            
            #line 319 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx.cs"
            // Wires the reboot click to the inherited handler.
            @__ctrl.Click += this.ButtonReboot_OnClick;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Button user control stored in ButtonSave, child 16 and the last child of the content
        /// element. It is 105 by 30, has a label and a color, and its Click raises
        /// ButtonSaveClicked.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private usercontrols_button_ascx @__BuildControl__control31() {
            usercontrols_button_ascx @__ctrl;
            #line 1 "1_"
            @__ctrl = new usercontrols_button_ascx();
            #line default
            #line hidden
            this.ButtonSave = @__ctrl;
            
            #line 1 "1_"
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(9404);
            #line default
            #line hidden
            
            #line 51 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx.cs"
            @__ctrl.Text = StringTable.Lookup.Get(9428);
            
            #line default
            #line hidden
            
            #line 52 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx.cs"
            @__ctrl.Color = StringTable.Lookup.Get(9450);
            
            #line default
            #line hidden
            
            #line 53 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx.cs"
            @__ctrl.Width = 105;
            
            #line default
            #line hidden
            
            #line 54 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx.cs"
            @__ctrl.Height = 30;
            
            #line default
            #line hidden
            
            #line 55 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx.cs"
            // Wires the save click to the inherited handler.
            @__ctrl.Click += this.ButtonSaveClicked;
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the element stored in content and adds 17 children, indexes 0 to 16. The text
        /// boxes, the placeholder and the literals take indexes 0 to 10. The set-time button is 11
        /// and the license button 12. The two video server elements are 13 and 14, the reboot
        /// button 15 and the save button 16. __Render__control2 renders each child by these
        /// indexes, so inserting or removing a child here shifts every later index.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private HtmlGenericControl @__BuildControl__control9() {
            HtmlGenericControl @__ctrl;
            #line 1 "1_"
            // The tag name comes from the string table, as for the other generic elements.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl(StringTable.Lookup.Get(9466));
            #line default
            #line hidden
            this.content = @__ctrl;
            
            #line 1 "1_"
            @__ctrl.TemplateControl = this;
            #line default
            #line hidden
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(9476);
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 1 "1_"
            TextBox @__ctrl1;
            #line default
            #line hidden
            // First child, index 0.
            @__ctrl1 = this.@__BuildControl__control12();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl1);
            #line default
            #line hidden
            
            #line 1 "1_"
            TextBox @__ctrl2;
            #line default
            #line hidden
            @__ctrl2 = this.@__BuildControl__control13();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl2);
            #line default
            #line hidden
            
            #line 1 "1_"
            TextBox @__ctrl3;
            #line default
            #line hidden
            @__ctrl3 = this.@__BuildControl__control14();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl3);
            #line default
            #line hidden
            
            #line 1 "1_"
            TextBox @__ctrl4;
            #line default
            #line hidden
            @__ctrl4 = this.@__BuildControl__control15();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl4);
            #line default
            #line hidden
            
            #line 1 "1_"
            TextBox @__ctrl5;
            #line default
            #line hidden
            @__ctrl5 = this.@__BuildControl__control16();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl5);
            #line default
            #line hidden
            
            #line 1 "1_"
            PlaceHolder @__ctrl6;
            #line default
            #line hidden
            // The placeholder lands at index 5, after the five text boxes.
            @__ctrl6 = this.@__BuildControl__control17();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl6);
            #line default
            #line hidden
            
            #line 1 "1_"
            Literal @__ctrl7;
            #line default
            #line hidden
            @__ctrl7 = this.@__BuildControl__control19();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl7);
            #line default
            #line hidden
            
            #line 1 "1_"
            Literal @__ctrl8;
            #line default
            #line hidden
            @__ctrl8 = this.@__BuildControl__control20();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl8);
            #line default
            #line hidden
            
            #line 1 "1_"
            Literal @__ctrl9;
            #line default
            #line hidden
            @__ctrl9 = this.@__BuildControl__control21();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl9);
            #line default
            #line hidden
            
            #line 1 "1_"
            TextBox @__ctrl10;
            #line default
            #line hidden
            @__ctrl10 = this.@__BuildControl__control22();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl10);
            #line default
            #line hidden
            
            #line 1 "1_"
            TextBox @__ctrl11;
            #line default
            #line hidden
            @__ctrl11 = this.@__BuildControl__control23();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl11);
            #line default
            #line hidden
            
            #line 1 "1_"
            usercontrols_button_ascx @__ctrl12;
            #line default
            #line hidden
            // Index 11, the set-time button.
            @__ctrl12 = this.@__BuildControl__control24();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl12);
            #line default
            #line hidden
            
            #line 1 "1_"
            usercontrols_button_ascx @__ctrl13;
            #line default
            #line hidden
            // Index 12, the license button, which is the child that is rendered only in debug
            // mode.
            @__ctrl13 = this.@__BuildControl__control25();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl13);
            #line default
            #line hidden
            
            #line 1 "1_"
            HtmlGenericControl @__ctrl14;
            #line default
            #line hidden
            @__ctrl14 = this.@__BuildControl__control26();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl14);
            #line default
            #line hidden
            
            #line 1 "1_"
            HtmlGenericControl @__ctrl15;
            #line default
            #line hidden
            @__ctrl15 = this.@__BuildControl__control29();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl15);
            #line default
            #line hidden
            
            #line 1 "1_"
            Button @__ctrl16;
            #line default
            #line hidden
            @__ctrl16 = this.@__BuildControl__control30();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl16);
            #line default
            #line hidden
            
            #line 1 "1_"
            usercontrols_button_ascx @__ctrl17;
            #line default
            #line hidden
            // Last child, index 16. __Render__control2 renders it as its final control.
            @__ctrl17 = this.@__BuildControl__control31();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl17);
            #line default
            #line hidden
            
            #line 1 "1_"
            // From here on, __Render__control2 writes the content element's children and all the
            // fixed markup between them. Only the children it renders by index appear in the
            // output.
            @__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Render__control2));
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Writes the content element's body. It alternates fixed text, taken from the string table
        /// or sliced from the string resource, with children rendered by index.
        /// WriteUTF8ResourceString takes an offset, a length and an ASCII-only flag, and the slices
        /// are contiguous. For example, 0 plus 332 gives the next offset 332, and 332 plus 291
        /// gives 623. The last slice, 1581 plus 414, ends at byte 1995.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__Render__control2(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
            
            #line 31 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            // First slice: 332 bytes starting at offset 0. It depends on SetStringResourcePointer
            // having run in FrameworkInitialize.
            this.WriteUTF8ResourceString(@__w, 0, 332, false);
            
            #line 1 "1_"
            // Index 0 is TextBoxOwner.
            parameterContainer.Controls[0].RenderControl(@__w);
            #line default
            #line hidden
            @__w.Write(StringTable.Lookup.Get(9494));
            
            #line 1 "1_"
            // Index 1 is TextBoxLocation, the multi-line box.
            parameterContainer.Controls[1].RenderControl(@__w);
            #line default
            #line hidden
            
            #line 158 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            // Next slice: it starts at 332, where the first one ended, and is 291 bytes long,
            // ending at 623.
            this.WriteUTF8ResourceString(@__w, 332, 291, false);
            
            #line 1 "1_"
            // Index 2 is TextBoxLocCode.
            parameterContainer.Controls[2].RenderControl(@__w);
            #line default
            #line hidden
            
            #line 164 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            // The slice from 623 runs 442 bytes to 1065.
            this.WriteUTF8ResourceString(@__w, 623, 442, false);
            
            #line 1 "1_"
            // Index 3 is the longitude box.
            parameterContainer.Controls[3].RenderControl(@__w);
            #line default
            #line hidden
            @__w.Write(StringTable.Lookup.Get(9868));
            
            #line 1 "1_"
            // Index 4 is the latitude box.
            parameterContainer.Controls[4].RenderControl(@__w);
            #line default
            #line hidden
            @__w.Write(StringTable.Lookup.Get(10106));
            
            #line 1 "1_"
            // Index 5 is the network interfaces placeholder, rendered with whatever children page
            // code added.
            parameterContainer.Controls[5].RenderControl(@__w);
            #line default
            #line hidden
            @__w.Write(StringTable.Lookup.Get(10410));
            
            #line 1 "1_"
            // Index 6 is the system version literal.
            parameterContainer.Controls[6].RenderControl(@__w);
            #line default
            #line hidden
            
            #line 201 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            // The slice from 1065 runs 259 bytes to 1324. The final true marks it as ASCII-only,
            // unlike the first three slices.
            this.WriteUTF8ResourceString(@__w, 1065, 259, true);
            
            #line 1 "1_"
            // Index 7 is the .NET version literal.
            parameterContainer.Controls[7].RenderControl(@__w);
            #line default
            #line hidden
            
            #line 204 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            // The slice from 1324 runs 257 bytes to 1581.
            this.WriteUTF8ResourceString(@__w, 1324, 257, true);
            
            #line 1 "1_"
            // Index 8 is the serial number literal.
            parameterContainer.Controls[8].RenderControl(@__w);
            #line default
            #line hidden
            
            #line 209 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            // The last resource slice, from 1581, runs 414 bytes to 1995.
            this.WriteUTF8ResourceString(@__w, 1581, 414, true);
            
            #line 1 "1_"
            // Indexes 9 and 10 are the hour and minute boxes, with fixed text written between
            // them.
            parameterContainer.Controls[9].RenderControl(@__w);
            #line default
            #line hidden
            @__w.Write(StringTable.Lookup.Get(10846));
            
            #line 1 "1_"
            parameterContainer.Controls[10].RenderControl(@__w);
            #line default
            #line hidden
            @__w.Write(StringTable.Lookup.Get(10856));
            
            #line 1 "1_"
            // Index 11 is the set-time button.
            parameterContainer.Controls[11].RenderControl(@__w);
            #line default
            #line hidden
            @__w.Write(StringTable.Lookup.Get(11150));
            
            #line 229 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            // The license button, index 12, and the text around it are written only when
            // Visi2Helper.IsDebug is true. When it is false, the button still exists with its
            // click handler attached, but it produces no output.
            if (global::Visi2Helper.IsDebug)
            {
                #line default
                #line hidden
                
                #line 231 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
                @__w.Write(StringTable.Lookup.Get(11420));
                
                #line default
                #line hidden
                
                #line 1 "1_"
                // Index 12 is ButtonCheckLicense, reached only on the debug branch.
                parameterContainer.Controls[12].RenderControl(@__w);
                #line default
                #line hidden
                
                #line 237 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
                @__w.Write(StringTable.Lookup.Get(11866));
                
                #line default
                #line hidden
                
                #line 238 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            }
            #line default
            #line hidden
            
            #line 249 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            // Text written in every mode, after the optional debug block.
            @__w.Write(StringTable.Lookup.Get(12212));
            
            #line default
            #line hidden
            
            #line 1 "1_"
            // Index 13 is DivVideoServerNew, which renders its literal, button and literal in
            // order.
            parameterContainer.Controls[13].RenderControl(@__w);
            #line default
            #line hidden
            
            #line 266 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            @__w.Write(StringTable.Lookup.Get(12524));
            
            #line default
            #line hidden
            
            #line 1 "1_"
            // Index 14 is DivVideoServerOld.
            parameterContainer.Controls[14].RenderControl(@__w);
            #line default
            #line hidden
            @__w.Write(StringTable.Lookup.Get(12572));
            
            #line 1 "1_"
            // Index 15 is ButtonReboot.
            parameterContainer.Controls[15].RenderControl(@__w);
            #line default
            #line hidden
            
            #line 290 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            @__w.Write(StringTable.Lookup.Get(12726));
            
            #line default
            #line hidden
            
            #line 1 "1_"
            // Index 16 is ButtonSave, the last child. The closing text follows it.
            parameterContainer.Controls[16].RenderControl(@__w);
            #line default
            #line hidden
            
            #line 324 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            @__w.Write(StringTable.Lookup.Get(13150));
            
            #line default
            #line hidden
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private void @__BuildControl__control2(System.Web.UI.Control @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 29 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringTable.Lookup.Get(13344)));
            
            #line default
            #line hidden
            
            #line 1 "1_"
            HtmlGenericControl @__ctrl1;
            #line default
            #line hidden
            // The title element is built before the content element, so it renders first inside
            // the panel.
            @__ctrl1 = this.@__BuildControl__control10();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl1);
            #line default
            #line hidden
            
            #line 35 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringTable.Lookup.Get(13364)));
            
            #line default
            #line hidden
            
            #line 1 "1_"
            HtmlGenericControl @__ctrl2;
            #line default
            #line hidden
            // The whole content subtree, with its 17 children, is built by this one call.
            @__ctrl2 = this.@__BuildControl__control9();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl2);
            #line default
            #line hidden
            
            #line 331 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringTable.Lookup.Get(13380)));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Creates the UpdatePanel stored in UpdatePanel. Its ContentTemplate wraps
        /// __BuildControl__control2 in a CompiledTemplateBuilder, so the panel's contents are
        /// created when the template is instantiated rather than here.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private UpdatePanel @__BuildControl__control7() {
            UpdatePanel @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.UpdatePanel();
            #line default
            #line hidden
            this.UpdatePanel = @__ctrl;
            
            #line 1 "1_"
            // Stores only a delegate to the template method. None of the inner controls exist
            // until the panel instantiates the template.
            @__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControl__control2));
            #line default
            #line hidden
            
            #line 1 "1_"
            // The panel's ID is set after its template is assigned.
            @__ctrl.ID = StringTable.Lookup.Get(13400);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the form stored in form. Its children are a literal, the ScriptManager, a
        /// literal, the UpdatePanel and a closing literal. The ScriptManager must come before the
        /// UpdatePanel in this order.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private HtmlForm @__BuildControl__control6() {
            HtmlForm @__ctrl;
            #line 1 "1_"
            @__ctrl = new System.Web.UI.HtmlControls.HtmlForm();
            #line default
            #line hidden
            this.form = @__ctrl;
            
            #line 1 "1_"
            @__ctrl.ID = StringTable.Lookup.Get(13426);
            #line default
            #line hidden
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 27 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringTable.Lookup.Get(13438)));
            
            #line default
            #line hidden
            
            #line 1 "1_"
            ScriptManager @__ctrl1;
            #line default
            #line hidden
            // The ScriptManager is built and added first, as the UpdatePanel requires.
            @__ctrl1 = this.@__BuildControl__control8();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl1);
            #line default
            #line hidden
            
            #line 29 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringTable.Lookup.Get(13454)));
            
            #line default
            #line hidden
            
            #line 1 "1_"
            UpdatePanel @__ctrl2;
            #line default
            #line hidden
            // The UpdatePanel goes in after the ScriptManager.
            @__ctrl2 = this.@__BuildControl__control7();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl2);
            #line default
            #line hidden
            
            #line 337 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringTable.Lookup.Get(13470)));
            
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the page's top-level children: a literal, the head, a literal, the form and a
        /// closing literal. InitializeCulture runs before any control is created.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        private void @__BuildControl__control1(panels_computer_assistants_system_systemconfig_aspx @__ctrl) {
            
            #line 25 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            // Runs first, so the page's culture settings are in place before the rest of the tree
            // is built.
            this.InitializeCulture();
            
            #line 1 "1_"
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 25 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringTable.Lookup.Get(13486)));
            
            #line default
            #line hidden
            
            #line 1 "1_"
            HtmlHead @__ctrl1;
            #line default
            #line hidden
            // The head, with its title and link, is built before the form.
            @__ctrl1 = this.@__BuildControl__control3();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl1);
            #line default
            #line hidden
            
            #line 28 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringTable.Lookup.Get(13838)));
            
            #line default
            #line hidden
            
            #line 1 "1_"
            HtmlForm @__ctrl2;
            #line default
            #line hidden
            // The form carries the ScriptManager, the UpdatePanel and everything inside them.
            @__ctrl2 = this.@__BuildControl__control6();
            
            #line 1 "1_"
            @__parser.AddParsedSubObject(@__ctrl2);
            #line default
            #line hidden
            
            #line 337 "..\..\Panels\Computer\Assistants\System\SystemConfig.aspx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(StringTable.Lookup.Get(13870)));
            
            #line default
            #line hidden
        }
        
        /// <summary>
        /// Sets up each instance in a fixed order: base initialization, then the string resource
        /// pointer, then the whole control tree, then file dependencies and request validation. The
        /// resource pointer must be set before any rendering calls WriteUTF8ResourceString.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            // Points this instance at the shared resource, starting at offset 0. The offsets used
            // in __Render__control2 are relative to this start.
            base.SetStringResourcePointer(panels_computer_assistants_system_systemconfig_aspx.@__stringResource, 0);
            // Builds the full control tree with this page as the root.
            @__BuildControl__control1(this);
            // Registers the shared dependencies on this instance. The call after it enables
            // request validation, so request values such as form fields, query strings and cookies
            // are checked when they are first read.
            base.AddWrappedFileDependencies(panels_computer_assistants_system_systemconfig_aspx.@__fileDependencies);
            ((System.Web.UI.Page)(this)).Request.ValidateInput();
        }
        
        /// <summary>
        /// Returns a fixed value, so every instance of this page type reports the same type hash.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        public override int GetTypeHashCode() {
            return 1740438205;
        }
        
        /// <summary>
        /// Adds no behavior of its own and passes the request straight to the Page pipeline. That
        /// pipeline is what calls FrameworkInitialize, raises the button click events and renders
        /// the tree.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode()]
        public override void ProcessRequest(HttpContext context) {
            
            #line 1 "1_"
            base.ProcessRequest(context);
            #line default
            #line hidden
        }
    }
}
