/*
 * Builds the control tree for the audio entry user control at
 * ~/Panels/Computer/Media/AudioEntry.ascx. The constructor records the control's virtual path and
 * reads the string resource into a static field the first time an instance is created.
 * FrameworkInitialize then attaches that resource and calls __BuildControlTree, which adds a
 * single container div. __BuildControlAudioContainer fills that div with literal markup around an
 * image panel div and three labels. Each builder also stores its control in the matching
 * base-class field, so the base class can reach imagePanel, title, SubTitle, InfoText and
 * AudioContainer directly.
 */
namespace ASP
{
    using System.Diagnostics;
    using System.Resources;
    using System.Web;
    using System.Web.Caching;
    using System.Web.DynamicData;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using System.Web.Profile;
    
    
    /// <summary>
    /// Page class for AudioEntry.ascx that derives from Panels_Computer_Media_AudioEntry and adds
    /// only the construction of the markup's controls.
    /// </summary>
    public class panels_computer_media_audioentry_ascx : global::Panels_Computer_Media_AudioEntry {
        /// <summary>
        /// Shared by all instances; once it is true, later constructors skip ReadStringResource and
        /// reuse the stored value.
        /// </summary>
        private static bool __initialized;
        /// <summary>
        /// Holds what ReadStringResource returned; FrameworkInitialize hands it to
        /// SetStringResourcePointer for every instance.
        /// </summary>
        private static object __stringResource;
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        public panels_computer_media_audioentry_ascx() {
            // Ties this instance to its markup file, so relative paths used by the control resolve
            // against this location.
            this.AppRelativeVirtualPath = "~/Panels/Computer/Media/AudioEntry.ascx";
            if ((global::ASP.panels_computer_media_audioentry_ascx.__initialized == false)) {
                global::ASP.panels_computer_media_audioentry_ascx.__stringResource = this.ReadStringResource();
                global::ASP.panels_computer_media_audioentry_ascx.__initialized = true;
            }
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlimagePanel() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            // Storing the div in the base-class field imagePanel is what lets the base class reach
            // this element after the tree is built.
            global::Panels_Computer_Media_AudioEntry @__ctrl1 = this;
            @__ctrl1.imagePanel = @__ctrl;
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "col-3 p-0 align-left image");
            @__ctrl.ID = "imagePanel";
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The div holds only a whitespace literal here; nothing else is placed inside it by
            // this builder.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n     "));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControltitle() {
            System.Web.UI.WebControls.Label @__ctrl;
            // When WebObjectActivatorStandIn.WebObjectActivator is set, the Label comes from its
            // GetService; otherwise a plain Label is created. SubTitle and InfoText make the same
            // choice.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            global::Panels_Computer_Media_AudioEntry @__ctrl1 = this;
            @__ctrl1.title = @__ctrl;
            // Applies the Label skin from the page's theme, if one exists, before the inline style
            // and ID are set below.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "position: relative");
            @__ctrl.ID = "title";
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControlSubTitle() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            global::Panels_Computer_Media_AudioEntry @__ctrl1 = this;
            @__ctrl1.SubTitle = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "SubTitle";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "position: relative");
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.WebControls.Label __BuildControlInfoText() {
            System.Web.UI.WebControls.Label @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new System.Web.UI.WebControls.Label();
            }
            global::Panels_Computer_Media_AudioEntry @__ctrl1 = this;
            @__ctrl1.InfoText = @__ctrl;
            // Same pattern as title, but InfoText also gets the font-11 class and a grey text
            // colour in place of the relative positioning.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "InfoText";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "font-11");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "color: #aaa");
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlGenericControl __BuildControlAudioContainer() {
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("div");
            global::Panels_Computer_Media_AudioEntry @__ctrl0 = this;
            @__ctrl0.AudioContainer = @__ctrl;
            @__ctrl.ID = "AudioContainer";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "col-12 col-md-4 col-lg-3 col-xl-3 mb-4 align-left audio_entry noselect");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
            // Children are added in document order: whitespace, imagePanel, the opening
            // text-column markup, title, subtitle markup, SubTitle, then InfoText. The literals
            // open and close the divs that wrap each label, so a control inserted here must keep
            // those opening and closing literals balanced around it.
            global::System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.__BuildControlimagePanel();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    <div class=\"col-9 col-xs-11 col-sm-10 col-md-9 align-left TextContainer pt-2 pr-3\">" +
                        "\r\n        <div class=\"font-13 font-weight-bold text-ellipsis w-100 entryTitleDiv\">" +
                        "\r\n        "));
            global::System.Web.UI.WebControls.Label @__ctrl2 = this.__BuildControltitle();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n        <div class=\"font-12 text-ellipsis w-100 entrySubtitleDiv\">" +
                        "\r\n        "));
            global::System.Web.UI.WebControls.Label @__ctrl3 = this.__BuildControlSubTitle();
            @__parser.AddParsedSubObject(@__ctrl3);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n        "));
            global::System.Web.UI.WebControls.Label @__ctrl4 = this.__BuildControlInfoText();
            @__parser.AddParsedSubObject(@__ctrl4);
            // Closes the text column div opened by the earlier literal and appends a clearing div
            // after it.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    </div>\r\n    <div class=\"clearNoSpace\"></div>\r\n"));
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControlTree(global::ASP.panels_computer_media_audioentry_ascx @__ctrl) {
            // The control's entire visible content is this one container div, added as the only
            // parsed child of the control itself.
            System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1 = this.__BuildControlAudioContainer();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
        }
        
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void FrameworkInitialize() {
            // Base initialization runs first, and the string resource is attached before
            // __BuildControlTree runs, so the tree is built with the resource already in place.
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.panels_computer_media_audioentry_ascx.__stringResource, 0);
            this.__BuildControlTree(this);
        }
    }
}
