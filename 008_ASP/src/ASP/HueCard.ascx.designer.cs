#pragma warning disable 1591

/// <summary>
/// Panels_Computer_Assistants_InsertElement_HueCard control.
/// </summary>
///<remarks>
/// Automatically generated class.
///</remarks>
public partial class Panels_Computer_Assistants_InsertElement_HueCard {
    
    /// <summary>
    /// ButtonRunPage control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::ASP.usercontrols_bootstrapbutton_ascx ButtonRunPage;
    
    /// <summary>
    /// CardHue control.
    /// </summary>
    /// <remarks>
    /// Auto-generated field.
    /// To modify move field declaration from designer file to code-behind file.
    /// </remarks>
    protected global::System.Web.UI.HtmlControls.HtmlGenericControl CardHue;
}
namespace ASP {
    /// <summary>
    /// panels_computer_assistants_insertelement_huecard_ascx class.
    /// </summary>
    /// <remarks>
    /// Auto-generated class.
    /// </remarks>
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    public class panels_computer_assistants_insertelement_huecard_ascx : global::Panels_Computer_Assistants_InsertElement_HueCard {
        
        private static bool @__initialized;
        
        private static object @__stringResource;
        
        /// <summary>
        /// Class constructor.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_insertelement_huecard_ascx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/InsertElement/HueCard.ascx";
            if ((global::ASP.panels_computer_assistants_insertelement_huecard_ascx.@__initialized == false)) {
                global::ASP.panels_computer_assistants_insertelement_huecard_ascx.@__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_assistants_insertelement_huecard_ascx.@__initialized = true;
            }
        }
        
        /// <summary>
        /// Auto-generated method.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control2() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line 5 "Panels/Computer/Assistants/InsertElement/HueCard.ascx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "MAP_ADD_HUE"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Auto-generated method.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label @__BuildControl__control3() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            #line 8 "Panels/Computer/Assistants/InsertElement/HueCard.ascx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "MAP_ADD_HUE_DESC"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Auto-generated method.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_bootstrapbutton_ascx @__BuildControlButtonRunPage() {
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_bootstrapbutton_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_bootstrapbutton_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_bootstrapbutton_ascx();
            }
            #line 5 "Panels/Computer/Assistants/InsertElement/HueCard.ascx"
            this.ButtonRunPage = @__ctrl;
            #line default
            #line hidden
            
            @__ctrl.InitializeAsUserControl(this.Page);
            #line 11 "Panels/Computer/Assistants/InsertElement/HueCard.ascx"
            @__ctrl.ID = "ButtonRunPage";
            #line default
            #line hidden
            
            #line 11 "Panels/Computer/Assistants/InsertElement/HueCard.ascx"
            @__ctrl.Color = "alien";
            #line default
            #line hidden
            
            #line 11 "Panels/Computer/Assistants/InsertElement/HueCard.ascx"
            @__ctrl.TextColor = "black";
            #line default
            #line hidden
            
            #line 11 "Panels/Computer/Assistants/InsertElement/HueCard.ascx"
            @__ctrl.Attributes.Add("style", "display: inline-block");
            #line default
            #line hidden
            
            #line 11 "Panels/Computer/Assistants/InsertElement/HueCard.ascx"
            @__ctrl.Height = "25";
            #line default
            #line hidden
            
            #line 11 "Panels/Computer/Assistants/InsertElement/HueCard.ascx"
            @__ctrl.Width = "100";
            #line default
            #line hidden
            
            #line 11 "Panels/Computer/Assistants/InsertElement/HueCard.ascx"
            @__ctrl.Text = System.Convert.ToString(GetGlobalResourceObject("Resource", "BUTTON_NEXT"), System.Globalization.CultureInfo.CurrentCulture);
            #line default
            #line hidden
            return @__ctrl;
        }
        
        /// <summary>
        /// Auto-generated method.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlCardHue() {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlGenericControl("div");
            #line 5 "Panels/Computer/Assistants/InsertElement/HueCard.ascx"
            this.CardHue = @__ctrl;
            #line default
            #line hidden
            @__ctrl.ID = "CardHue";
            @__ctrl.Attributes.Add("class", "text-center card");
            
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div class=\"cardImage\" style=\"background-image: url(\'/Visi2/img/Integrate/H" +
                        "ue_200x135.png\');\"></div>\r\n\r\n    <div class=\"cardTitleContainer\">\r\n        <div c" +
                        "lass=\"title white font-15 font-weight-bold\">\r\n            "));
            
            #line 5 "Panels/Computer/Assistants/InsertElement/HueCard.ascx"
            global::System.Web.UI.WebControls.Label @__ctrl2 = this.@__BuildControl__control2();
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl2);
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n    <div class=\"cardSubTitleContainer\">\r\n        <" +
                        "div class=\"subtitle white font-12\">\r\n            "));
            
            #line 8 "Panels/Computer/Assistants/InsertElement/HueCard.ascx"
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.@__BuildControl__control3();
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl3);
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    </div>\r\n    <div class=\"cardButtonContainer\">\r\n        " +
                        ""));
            
            #line 11 "Panels/Computer/Assistants/InsertElement/HueCard.ascx"
            global::ASP.usercontrols_bootstrapbutton_ascx @__ctrl4 = this.@__BuildControlButtonRunPage();
            #line default
            #line hidden
            @__parser.AddParsedSubObject(@__ctrl4);
            
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n\r\n"));
            return @__ctrl;
        }
        
        /// <summary>
        /// Auto-generated method.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(global::ASP.panels_computer_assistants_insertelement_huecard_ascx @__ctrl) {
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl5 = this.@__BuildControlCardHue();
            global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            @__parser.AddParsedSubObject(@__ctrl5);
        }
        
        /// <summary>
        /// Auto-generated method.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            SetStringResourcePointer(@__stringResource, 0);
            @__BuildControlTree(this);
        }
    }
}
#pragma warning restore 1591
