/*
 * Builds and renders the server-side control tree of the map page, running inside the ASP.NET page
 * lifecycle. The constructor does a one-time, per-type setup of two static fields: the page's
 * string resource and its file dependency list. FrameworkInitialize then walks the builder methods
 * from the top down: the head, then a body DIV holding a page DIV, the server form, a loading
 * image and static markup slices. Each builder creates one control, stores it in an inherited
 * field, sets its ID and properties, and adds its children in a fixed order. Two render delegates
 * rely on that order, because they pick children by index, and one of them shows some toolbar
 * buttons only when a right or a panel parameter allows it.
 */
namespace ASP
{
	using System;
	using System.Linq;
	using System.Web;
	using System.Web.Caching;
	using System.Web.Profile;
	using System.Web.Security;
	using System.Web.SessionState;
	using System.Web.UI;
	using System.Web.UI.HtmlControls;
	using System.Web.UI.WebControls;
	using System.Web.UI.WebControls.WebParts;
	
	
	/// <summary>
	/// Derives from the code-behind page class, which supplies the control fields and click
	/// handlers used below. It also implements IHttpHandler, so ASP.NET can hand requests straight
	/// to ProcessRequest.
	/// </summary>
	public class panels_computer_map_showmap_aspx : Panels_Computer_Map_ShowMap, System.Web.IHttpHandler {
		
		/// <summary>
		/// Shared by all instances of this page type. It becomes true only at the end of the
		/// constructor's setup block, so if an earlier step there throws, the next instance runs
		/// the whole setup again.
		/// </summary>
		private static bool @__initialized;
		
		/// <summary>
		/// Holds what ReadStringResource returned. FrameworkInitialize passes it to
		/// SetStringResourcePointer, and every CreateResourceBasedLiteralControl call then cuts its
		/// markup out of it by offset and length.
		/// </summary>
		private static object @__stringResource;
		
		/// <summary>
		/// Holds the wrapped list of the four paths built in the constructor. Every instance adds
		/// the same object in FrameworkInitialize, so the list is built once per type and not once
		/// per request.
		/// </summary>
		private static object @__fileDependencies;
		
		/// <summary>
		/// Runs on every instantiation. Only the first instance fills the static fields; later
		/// instances only set their own virtual path and reuse what is cached.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public  panels_computer_map_showmap_aspx() {
			// Set on each instance before the static check, because AppRelativeVirtualPath is
			// per-instance state and is not shared.
			Page.AppRelativeVirtualPath = "~/panels/computer_map/showmap.aspx";
			// Later instances skip this block, so the resource read and the dependency wrapping
			// happen once per type. Any change to the path list only takes effect for a new type.
			if ((panels_computer_map_showmap_aspx.@__initialized == false)) {
				panels_computer_map_showmap_aspx.@__stringResource = ReadStringResource();
				// Four entries: the page markup, its code file, its designer file, and the shared
				// class file under App_Code. Growing this list means changing the array size as
				// well, or the extra assignment throws an IndexOutOfRangeException.
				string[] dependencies = new string[4];
				dependencies[0] = "~/panels/computer_map/showmap.aspx";
				dependencies[1] = "~/panels/computer_map/showmap.aspx.cs";
				dependencies[2] = "~/panels/computer_map/showmap.aspx.designer.cs";
				dependencies[3] = "~/App_Code/Panels/Computer/Map/ShowMap.cs";
				// Wraps the array once and caches the result in the static field. Each instance
				// then registers it through AddWrappedFileDependencies.
				panels_computer_map_showmap_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
				// Set last, after both static fields have their values, so the flag never claims
				// the setup is done while either field is still missing.
				panels_computer_map_showmap_aspx.@__initialized = true;
			}
		}
		
		/// <summary>
		/// Creates the Literal that sits inside the page title and assigns it to the inherited
		/// PanelName1 field so page code can reach it. No Text is set here, so the title shows only
		/// its fixed prefix unless code sets Text before render.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.Literal @__BuildControlPanelName1() {
			System.Web.UI.WebControls.Literal @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.Literal();
			this.PanelName1 = @__ctrl;
			@__ctrl.ID = "PanelName1";
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the title element from two children in order: a fixed text literal first, then
		/// the PanelName1 literal. Swapping the two AddParsedSubObject calls would put the panel
		/// name before the prefix.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlTitle @__BuildControl__control4() {
			System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
			System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("visi2net.com "));
			System.Web.UI.WebControls.Literal @__ctrl1;
			@__ctrl1 = this.@__BuildControlPanelName1();
			@__parser.AddParsedSubObject(@__ctrl1);
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the first stylesheet link. The rel and type attributes go through
		/// IAttributeAccessor, so they render as plain HTML attributes. The app-relative Href
		/// beginning with ~/ is resolved against the application root when the link renders.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlLink @__BuildControlAltaVioStyleSheet() {
			System.Web.UI.HtmlControls.HtmlLink @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
			this.AltaVioStyleSheet = @__ctrl;
			@__ctrl.ID = "AltaVioStyleSheet";
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "Stylesheet");
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
			@__ctrl.Href = "~/themes/default/AltaVioStyleSheet.css";
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the second stylesheet link in the same way as the first. It is added to the head
		/// after the first link, so in the CSS cascade its rules come later and win over
		/// equal-specificity rules from the first sheet.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlLink @__BuildControlAltaVioStyleDisableSelection() {
			System.Web.UI.HtmlControls.HtmlLink @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlLink();
			this.AltaVioStyleDisableSelection = @__ctrl;
			@__ctrl.ID = "AltaVioStyleDisableSelection";
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("rel", "Stylesheet");
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("type", "text/css");
			@__ctrl.Href = "~/themes/default/AltaVioStyleDisableSelection.css";
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the head with the fixed id hpHead and adds its children in a fixed order: the
		/// title at index 0, the main stylesheet at 1 and the selection stylesheet at 2.
		/// __Render__control5 renders them by those indexes, so inserting another child here shifts
		/// what each index means.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlHead @__BuildControlhpHead() {
			System.Web.UI.HtmlControls.HtmlHead @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlHead("hpHead");
			System.Web.UI.HtmlControls.HtmlTitle @__ctrl1;
			@__ctrl1 = this.@__BuildControl__control4();
			System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(@__ctrl1);
			System.Web.UI.HtmlControls.HtmlLink @__ctrl2;
			@__ctrl2 = this.@__BuildControlAltaVioStyleSheet();
			@__parser.AddParsedSubObject(@__ctrl2);
			System.Web.UI.HtmlControls.HtmlLink @__ctrl3;
			@__ctrl3 = this.@__BuildControlAltaVioStyleDisableSelection();
			@__parser.AddParsedSubObject(@__ctrl3);
			// With this delegate set, the head no longer renders its children on its own.
			// __Render__control5 decides what is written and in what order.
			@__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Render__control5));
			return @__ctrl;
		}
		
		/// <summary>
		/// Writes the head contents. It renders the three child controls by index, then writes
		/// script tags with resolved URLs, then an optional drag-and-drop style block, then a style
		/// block that is always written. Synchronous script tags run in document order, so the
		/// browser executes jquery.js first and drag_and_drop.js last.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private void @__Render__control5(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
			// Index 0 is the title, 1 the main stylesheet and 2 the selection stylesheet, as added
			// in __BuildControlhpHead.
			parameterContainer.Controls[0].RenderControl(@__w);
			parameterContainer.Controls[1].RenderControl(@__w);
			parameterContainer.Controls[2].RenderControl(@__w);
			@__w.Write("\r\n\t<script type=\"text/javascript\" src=\"");
			// ResolveUrl turns the app-relative path into a root-relative one. For example, with
			// the application mounted at /app, ~/js/jquery.js is written as /app/js/jquery.js.
			@__w.Write(this.Page.ResolveUrl("~/js/jquery.js"));
			@__w.Write("\"></script> <script type=\"text/javascript\" src=\"");
			@__w.Write(this.Page.ResolveUrl("~/js/jcookie.js"));
			@__w.Write("\"></script>\r\n\t<script type=\"text/javascript\" src=\"");
			@__w.Write(this.Page.ResolveUrl("~/js/functions.js"));
			@__w.Write("\"></script>\r\n\t<script type=\"text/javascript\" src=\"");
			@__w.Write(this.Page.ResolveUrl("~/js/actors.js"));
			@__w.Write("\"></script>\r\n\t<script type=\"text/javascript\" src=\"");
			@__w.Write(this.Page.ResolveUrl("~/js/frames.js"));
			@__w.Write("\"></script>\r\n\t<script type=\"text/javascript\" src=\"");
			@__w.Write(this.Page.ResolveUrl("~/js/map.js"));
			@__w.Write("\"></script>\r\n\t<script type=\"text/javascript\" src=\"");
			@__w.Write(this.Page.ResolveUrl("~/js/sse_source.js"));
			@__w.Write("\"></script>\r\n\t<script type=\"text/javascript\" src=\"");
			@__w.Write(this.Page.ResolveUrl("~/js/symbols.js"));
			@__w.Write("\"></script>\r\n\t<script type=\"text/javascript\" src=\"");
			@__w.Write(this.Page.ResolveUrl("~/js/zoom.js"));
			@__w.Write("\"></script>\r\n\t<script type=\"text/javascript\" src=\"");
			@__w.Write(this.Page.ResolveUrl("~/js/drag_and_drop.js"));
			@__w.Write("\"></script>\r\n");
			// The drag style is written only when all three checks pass: the panel is not a simple
			// touch panel; MoveMode is YES, or there is no user agent, or the user agent lacks
			// Chrome; and DragAndDropMode is YES. Example: a Chrome agent with MoveMode NO and
			// DragAndDropMode YES gets no style, while a Firefox agent with the same values gets
			// it. Because || short-circuits, the null test runs before Contains is called.
			if ((visi2Helper.IsSimpleTouchPanel() == false)) {
				if (((MoveMode.Value == "YES") 
							|| (Page.Request.UserAgent == null) 
							|| (Page.Request.UserAgent.Contains("Chrome") == false))) {
					// The comparison is exact and case-sensitive, so only the string YES turns the
					// style on. The builder default NO, an empty value or "yes" all leave it off.
					if ((this.DragAndDropMode.Value == "YES")) {
						// The style turns off text selection on the body in Firefox, shows a move
						// cursor on DIVs and while the body has the dragging class, and makes
						// elements with the dragged class absolutely placed, half transparent and
						// stacked above the rest.
						@__w.Write("\t\t\t\t<style type=\"text/css\">\r\n\t\t\t\t\tbody { -moz-user-select: none; } \r\n\t\t\t\t\tdiv { cursor: move; }\r\n\t\t\t\t\ta { cursor: hand; }\r\n\t\t\t\t\tbody.dragging, body.dragging * {cursor: move !important;}\r\n\t\t\t\t\t.dragged {position: absolute;opacity: 0.5;z-index: 1000;}\r\n\t\t\t\t</style>\r\n\t\t\t");
					}
				}
			}
			// Written on every render, whatever the mode checks above decided.
			@__w.Write("\r\n\r\n\t<style type=\"text/css\">\r\n\t.header { color: #898989; font-family: Arial; font-size: 26px; font-weight: bold;text-align: left; }\r\n\t.description { color: #898989; font-family: Arial; font-size: 14px; font-weight: bold;text-align: left; line-height: 160%;}\r\n\t.description { color: #000000; font-family: Arial; font-size: 14px; font-weight: bold;text-align: left; }\r\n\t</style>\r\n");
		}
		
		/// <summary>
		/// Creates the page's ScriptManager. MainForm adds it before UpdatePanelMain, because an
		/// UpdatePanel needs a ScriptManager on the page for partial updates.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.ScriptManager @__BuildControlMainScriptManager() {
			System.Web.UI.ScriptManager @__ctrl;
			@__ctrl = new System.Web.UI.ScriptManager();
			this.MainScriptManager = @__ctrl;
			@__ctrl.ID = "MainScriptManager";
			return @__ctrl;
		}
		
		/// <summary>
		/// Hidden field whose default is NO. The head render compares its value to YES, and on
		/// postback the value sent by the browser replaces this default.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.HiddenField @__BuildControlMoveMode() {
			System.Web.UI.WebControls.HiddenField @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.HiddenField();
			this.MoveMode = @__ctrl;
			// The field is built inside the update panel's template, so its TemplateControl is set
			// to the page explicitly. The other template fields and buttons do the same.
			@__ctrl.TemplateControl = this;
			@__ctrl.ID = "MoveMode";
			@__ctrl.Value = "NO";
			return @__ctrl;
		}
		
		/// <summary>
		/// Hidden field with an empty default. On a postback it carries whatever value the browser
		/// last put in it back to the server.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.HiddenField @__BuildControlSelectedElement() {
			System.Web.UI.WebControls.HiddenField @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.HiddenField();
			this.SelectedElement = @__ctrl;
			@__ctrl.TemplateControl = this;
			@__ctrl.ID = "SelectedElement";
			@__ctrl.Value = "";
			return @__ctrl;
		}
		
		/// <summary>
		/// Hidden field with an empty default. Like SelectedElement, it round-trips through the
		/// form on each postback of the update panel.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.HiddenField @__BuildControlSelectedType() {
			System.Web.UI.WebControls.HiddenField @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.HiddenField();
			this.SelectedType = @__ctrl;
			@__ctrl.TemplateControl = this;
			@__ctrl.ID = "SelectedType";
			@__ctrl.Value = "";
			return @__ctrl;
		}
		
		/// <summary>
		/// Hidden field whose default is NO. Code reading it must compare the exact string, because
		/// nothing here limits it to YES or NO.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.HiddenField @__BuildControlIgnoreOneClick() {
			System.Web.UI.WebControls.HiddenField @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.HiddenField();
			this.IgnoreOneClick = @__ctrl;
			@__ctrl.TemplateControl = this;
			@__ctrl.ID = "IgnoreOneClick";
			@__ctrl.Value = "NO";
			return @__ctrl;
		}
		
		/// <summary>
		/// First of three generic hidden fields, each starting empty. Their values reach the server
		/// only through a form post.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.HiddenField @__BuildControlParam1() {
			System.Web.UI.WebControls.HiddenField @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.HiddenField();
			this.Param1 = @__ctrl;
			@__ctrl.TemplateControl = this;
			@__ctrl.ID = "Param1";
			@__ctrl.Value = "";
			return @__ctrl;
		}
		
		/// <summary>
		/// Second generic hidden field, empty by default. It is built the same way as Param1 and
		/// Param3.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.HiddenField @__BuildControlParam2() {
			System.Web.UI.WebControls.HiddenField @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.HiddenField();
			this.Param2 = @__ctrl;
			@__ctrl.TemplateControl = this;
			@__ctrl.ID = "Param2";
			@__ctrl.Value = "";
			return @__ctrl;
		}
		
		/// <summary>
		/// Third generic hidden field, empty by default.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.HiddenField @__BuildControlParam3() {
			System.Web.UI.WebControls.HiddenField @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.HiddenField();
			this.Param3 = @__ctrl;
			@__ctrl.TemplateControl = this;
			@__ctrl.ID = "Param3";
			@__ctrl.Value = "";
			return @__ctrl;
		}
		
		/// <summary>
		/// Hidden field whose default is the string 0, not an empty string. Code that parses it as
		/// a number therefore gets 0 on the first request instead of a parse failure.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.HiddenField @__BuildControlImageRefreshTimer() {
			System.Web.UI.WebControls.HiddenField @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.HiddenField();
			this.ImageRefreshTimer = @__ctrl;
			@__ctrl.TemplateControl = this;
			@__ctrl.ID = "ImageRefreshTimer";
			@__ctrl.Value = "0";
			return @__ctrl;
		}
		
		/// <summary>
		/// Hidden field that also starts at the string 0. It is separate from ImageRefreshTimer, so
		/// changing one does not change the other.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.HiddenField @__BuildControlImageRefreshTimerId() {
			System.Web.UI.WebControls.HiddenField @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.HiddenField();
			this.ImageRefreshTimerId = @__ctrl;
			@__ctrl.TemplateControl = this;
			@__ctrl.ID = "ImageRefreshTimerId";
			@__ctrl.Value = "0";
			return @__ctrl;
		}
		
		/// <summary>
		/// Hidden field whose default is NO. It sits in the update panel next to the other mode
		/// fields, so its posted value is restored on each partial postback.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.HiddenField @__BuildControlSingleClickMode() {
			System.Web.UI.WebControls.HiddenField @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.HiddenField();
			this.SingleClickMode = @__ctrl;
			@__ctrl.TemplateControl = this;
			@__ctrl.ID = "SingleClickMode";
			@__ctrl.Value = "NO";
			return @__ctrl;
		}
		
		/// <summary>
		/// Hidden field whose default is NO. It is separate from the SymbolZoomMode toggle button
		/// in the toolbar.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.HiddenField @__BuildControlZoomMode() {
			System.Web.UI.WebControls.HiddenField @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.HiddenField();
			this.ZoomMode = @__ctrl;
			@__ctrl.TemplateControl = this;
			@__ctrl.ID = "ZoomMode";
			@__ctrl.Value = "NO";
			return @__ctrl;
		}
		
		/// <summary>
		/// Hidden field with an empty default. Code that reads it as a width must handle the empty
		/// string on a first request.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.HiddenField @__BuildControlZoomWidth() {
			System.Web.UI.WebControls.HiddenField @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.HiddenField();
			this.ZoomWidth = @__ctrl;
			@__ctrl.TemplateControl = this;
			@__ctrl.ID = "ZoomWidth";
			@__ctrl.Value = "";
			return @__ctrl;
		}
		
		/// <summary>
		/// Hidden field whose default is NO. The head render reads it, so on a first request the
		/// drag style block is never written.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.HiddenField @__BuildControlDragAndDropMode() {
			System.Web.UI.WebControls.HiddenField @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.HiddenField();
			this.DragAndDropMode = @__ctrl;
			@__ctrl.TemplateControl = this;
			@__ctrl.ID = "DragAndDropMode";
			@__ctrl.Value = "NO";
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the first server button in the update panel. ApplyStyleSheetSkin applies the page
		/// theme's stylesheet skin for Button, if there is one. On a postback from this button the
		/// base class's ClickSavePosition handler runs.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.Button @__BuildControlSavePositionButton() {
			System.Web.UI.WebControls.Button @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.Button();
			this.SavePositionButton = @__ctrl;
			@__ctrl.TemplateControl = this;
			@__ctrl.ApplyStyleSheetSkin(this.Page);
			@__ctrl.ID = "SavePositionButton";
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Text", "Trap.");
			// The handler runs during postback event handling. Because the button is inside
			// UpdatePanelMain, that postback is normally an asynchronous partial update.
			@__ctrl.Click += new System.EventHandler(this.ClickSavePosition);
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the second server button, with the same theming and wiring pattern as
		/// SavePositionButton. Its click runs ClickNewElement.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.Button @__BuildControlNewElementButton() {
			System.Web.UI.WebControls.Button @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.Button();
			this.NewElementButton = @__ctrl;
			@__ctrl.TemplateControl = this;
			@__ctrl.ApplyStyleSheetSkin(this.Page);
			@__ctrl.ID = "NewElementButton";
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("Text", "New.");
			@__ctrl.Click += new System.EventHandler(this.ClickNewElement);
			return @__ctrl;
		}
		
		/// <summary>
		/// Fills the update panel's content container when the panel instantiates its
		/// ContentTemplate. It adds thirteen hidden fields and then two buttons, each followed by a
		/// whitespace literal. There is no render delegate, so they render in exactly this order,
		/// literals included. Each builder call also sets the matching page field, so those fields
		/// point at live controls only after this method has run.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private void @__BuildControltemplate1(System.Web.UI.Control @__ctrl) {
			System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n            "));
			System.Web.UI.WebControls.HiddenField @__ctrl1;
			@__ctrl1 = this.@__BuildControlMoveMode();
			@__parser.AddParsedSubObject(@__ctrl1);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
			System.Web.UI.WebControls.HiddenField @__ctrl2;
			@__ctrl2 = this.@__BuildControlSelectedElement();
			@__parser.AddParsedSubObject(@__ctrl2);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            \r\n            "));
			System.Web.UI.WebControls.HiddenField @__ctrl3;
			@__ctrl3 = this.@__BuildControlSelectedType();
			@__parser.AddParsedSubObject(@__ctrl3);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
			System.Web.UI.WebControls.HiddenField @__ctrl4;
			@__ctrl4 = this.@__BuildControlIgnoreOneClick();
			@__parser.AddParsedSubObject(@__ctrl4);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
			System.Web.UI.WebControls.HiddenField @__ctrl5;
			@__ctrl5 = this.@__BuildControlParam1();
			@__parser.AddParsedSubObject(@__ctrl5);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
			System.Web.UI.WebControls.HiddenField @__ctrl6;
			@__ctrl6 = this.@__BuildControlParam2();
			@__parser.AddParsedSubObject(@__ctrl6);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
			System.Web.UI.WebControls.HiddenField @__ctrl7;
			@__ctrl7 = this.@__BuildControlParam3();
			@__parser.AddParsedSubObject(@__ctrl7);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
			System.Web.UI.WebControls.HiddenField @__ctrl8;
			@__ctrl8 = this.@__BuildControlImageRefreshTimer();
			@__parser.AddParsedSubObject(@__ctrl8);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
			System.Web.UI.WebControls.HiddenField @__ctrl9;
			@__ctrl9 = this.@__BuildControlImageRefreshTimerId();
			@__parser.AddParsedSubObject(@__ctrl9);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
			System.Web.UI.WebControls.HiddenField @__ctrl10;
			@__ctrl10 = this.@__BuildControlSingleClickMode();
			@__parser.AddParsedSubObject(@__ctrl10);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
			System.Web.UI.WebControls.HiddenField @__ctrl11;
			@__ctrl11 = this.@__BuildControlZoomMode();
			@__parser.AddParsedSubObject(@__ctrl11);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
			System.Web.UI.WebControls.HiddenField @__ctrl12;
			@__ctrl12 = this.@__BuildControlZoomWidth();
			@__parser.AddParsedSubObject(@__ctrl12);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
			System.Web.UI.WebControls.HiddenField @__ctrl13;
			@__ctrl13 = this.@__BuildControlDragAndDropMode();
			@__parser.AddParsedSubObject(@__ctrl13);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
			System.Web.UI.WebControls.Button @__ctrl14;
			@__ctrl14 = this.@__BuildControlSavePositionButton();
			@__parser.AddParsedSubObject(@__ctrl14);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
			System.Web.UI.WebControls.Button @__ctrl15;
			@__ctrl15 = this.@__BuildControlNewElementButton();
			@__parser.AddParsedSubObject(@__ctrl15);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
		}
		
		/// <summary>
		/// Creates UpdatePanelMain. Its content is not built here: the template delegate runs only
		/// when the panel instantiates its content, so until then the hidden-field and button
		/// fields of the page stay unset.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.UpdatePanel @__BuildControlUpdatePanelMain() {
			System.Web.UI.UpdatePanel @__ctrl;
			@__ctrl = new System.Web.UI.UpdatePanel();
			this.UpdatePanelMain = @__ctrl;
			// CompiledTemplateBuilder wraps __BuildControltemplate1. The panel calls it with its
			// own container control, and that container becomes the parent of every hidden field
			// and button.
			@__ctrl.ContentTemplate = new System.Web.UI.CompiledTemplateBuilder(new System.Web.UI.BuildTemplateMethod(this.@__BuildControltemplate1));
			@__ctrl.ID = "UpdatePanelMain";
			return @__ctrl;
		}
		
		/// <summary>
		/// Creates a second panel-name Literal, placed in the form below the update panel. It is a
		/// separate control from PanelName1 in the title, so text must be set on each of them.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.WebControls.Literal @__BuildControlPanelName2() {
			System.Web.UI.WebControls.Literal @__ctrl;
			@__ctrl = new System.Web.UI.WebControls.Literal();
			this.PanelName2 = @__ctrl;
			@__ctrl.ID = "PanelName2";
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the first toolbar button as a user control. InitializeAsUserControl ties it to
		/// the page before its properties are set. It is 30 by 20, with empty text and no symbol.
		/// It carries a client click script and a tooltip, and its server Click runs ClickPrg.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private usercontrols_button_ascx @__BuildControlSymbolMove() {
			usercontrols_button_ascx @__ctrl;
			@__ctrl = new usercontrols_button_ascx();
			this.SymbolMove = @__ctrl;
			@__ctrl.InitializeAsUserControl(this.Page);
			((System.Web.UI.Control)(@__ctrl)).ID = "SymbolMove";
			@__ctrl.Width = ((int)(30));
			@__ctrl.Height = ((int)(20));
			@__ctrl.Opaque = "NO";
			@__ctrl.PressColor = "2BB";
			@__ctrl.Text = "";
			@__ctrl.TextSize = "7pt";
			@__ctrl.PressTextColor = "FFF";
			// The client script is stored as a string and passed as it stands. The escaped single
			// quotes become plain quotes around the argument in the emitted JavaScript.
			@__ctrl.OnClientClick = "return OnClick_Transparent_MoveMode(\'Button_CTRL\');";
			@__ctrl.Tooltip = "Move Mode";
			@__ctrl.Click += new System.EventHandler(this.ClickPrg);
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the drag-and-drop toolbar button at the same 30 by 20 size. It shows a symbol
		/// instead of text, calls its own client function on click, and runs ClicDragAndDrop on the
		/// server.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private usercontrols_button_ascx @__BuildControlSymbolDragAndDrop() {
			usercontrols_button_ascx @__ctrl;
			@__ctrl = new usercontrols_button_ascx();
			this.SymbolDragAndDrop = @__ctrl;
			@__ctrl.InitializeAsUserControl(this.Page);
			((System.Web.UI.Control)(@__ctrl)).ID = "SymbolDragAndDrop";
			@__ctrl.Width = ((int)(30));
			@__ctrl.Height = ((int)(20));
			@__ctrl.Opaque = "NO";
			@__ctrl.PressColor = "2BB";
			@__ctrl.Symbol = "DDP";
			@__ctrl.PressTextColor = "FFF";
			@__ctrl.OnClientClick = "return OnClick_Transparent_DragAndDropMode();";
			@__ctrl.Tooltip = "Drag and drop";
			@__ctrl.Click += new System.EventHandler(this.ClicDragAndDrop);
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the configure button. Unlike the two before it, it sets no press color and no
		/// client click script, so only its server Click handler, ClickConfig, is wired.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private usercontrols_button_ascx @__BuildControlSymbolConfig() {
			usercontrols_button_ascx @__ctrl;
			@__ctrl = new usercontrols_button_ascx();
			this.SymbolConfig = @__ctrl;
			@__ctrl.InitializeAsUserControl(this.Page);
			((System.Web.UI.Control)(@__ctrl)).ID = "SymbolConfig";
			@__ctrl.Width = ((int)(30));
			@__ctrl.Height = ((int)(20));
			@__ctrl.Opaque = "NO";
			@__ctrl.Text = "$$";
			@__ctrl.TextSize = "7pt";
			@__ctrl.PressTextColor = "FFF";
			@__ctrl.Tooltip = "Configure";
			@__ctrl.Click += new System.EventHandler(this.ClickConfig);
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the first toggle-type button. At 35 pixels it is wider than the 30-pixel buttons,
		/// to fit its text at 6pt. Its server Click runs SingleClickModeClick.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private usercontrols_button_ascx @__BuildControlSymbolSingleClickMode() {
			usercontrols_button_ascx @__ctrl;
			@__ctrl = new usercontrols_button_ascx();
			this.SymbolSingleClickMode = @__ctrl;
			@__ctrl.InitializeAsUserControl(this.Page);
			@__ctrl.Type = "Toggle";
			((System.Web.UI.Control)(@__ctrl)).ID = "SymbolSingleClickMode";
			@__ctrl.Width = ((int)(35));
			@__ctrl.Height = ((int)(20));
			@__ctrl.Opaque = "NO";
			@__ctrl.Text = "DBL";
			@__ctrl.TextSize = "6pt";
			@__ctrl.PressTextColor = "FFF";
			@__ctrl.Tooltip = "Single/Double Click";
			@__ctrl.Click += new System.EventHandler(this.SingleClickModeClick);
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the zoom toggle, also 35 pixels wide, with text at 7pt. Its server Click runs
		/// ZoomModeClick. It is separate from the ZoomMode hidden field in the update panel.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private usercontrols_button_ascx @__BuildControlSymbolZoomMode() {
			usercontrols_button_ascx @__ctrl;
			@__ctrl = new usercontrols_button_ascx();
			this.SymbolZoomMode = @__ctrl;
			@__ctrl.InitializeAsUserControl(this.Page);
			@__ctrl.Type = "Toggle";
			((System.Web.UI.Control)(@__ctrl)).ID = "SymbolZoomMode";
			@__ctrl.Width = ((int)(35));
			@__ctrl.Height = ((int)(20));
			@__ctrl.Opaque = "NO";
			@__ctrl.Text = "Normal";
			@__ctrl.TextSize = "7pt";
			@__ctrl.PressTextColor = "FFF";
			@__ctrl.Tooltip = "Zoom";
			@__ctrl.Click += new System.EventHandler(this.ZoomModeClick);
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the persons toggle from a symbol instead of text. The TextAlign value goes
		/// through IAttributeAccessor, not through a typed property. Its server Click runs
		/// ClickActor.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private usercontrols_button_ascx @__BuildControlSymbolActor() {
			usercontrols_button_ascx @__ctrl;
			@__ctrl = new usercontrols_button_ascx();
			this.SymbolActor = @__ctrl;
			@__ctrl.InitializeAsUserControl(this.Page);
			@__ctrl.Type = "Toggle";
			((System.Web.UI.Control)(@__ctrl)).ID = "SymbolActor";
			@__ctrl.Width = ((int)(30));
			@__ctrl.Height = ((int)(20));
			@__ctrl.Opaque = "NO";
			@__ctrl.Symbol = "PER";
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("TextAlign", "top");
			@__ctrl.Tooltip = "Show/Hide persons";
			@__ctrl.Click += new System.EventHandler(this.ClickActor);
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the meteo toggle, which uses the same size, opacity and toggle type as the other
		/// symbol toggles. Its server Click runs ClickMeteo.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private usercontrols_button_ascx @__BuildControlSymbolMeteo() {
			usercontrols_button_ascx @__ctrl;
			@__ctrl = new usercontrols_button_ascx();
			this.SymbolMeteo = @__ctrl;
			@__ctrl.InitializeAsUserControl(this.Page);
			@__ctrl.Type = "Toggle";
			((System.Web.UI.Control)(@__ctrl)).ID = "SymbolMeteo";
			@__ctrl.Width = ((int)(30));
			@__ctrl.Height = ((int)(20));
			@__ctrl.Opaque = "NO";
			@__ctrl.Symbol = "MET";
			@__ctrl.Tooltip = "Show/Hide meteo";
			@__ctrl.Click += new System.EventHandler(this.ClickMeteo);
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the sensors toggle in the same pattern. Its server Click runs ClickSensor.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private usercontrols_button_ascx @__BuildControlSymbolSensor() {
			usercontrols_button_ascx @__ctrl;
			@__ctrl = new usercontrols_button_ascx();
			this.SymbolSensor = @__ctrl;
			@__ctrl.InitializeAsUserControl(this.Page);
			@__ctrl.Type = "Toggle";
			((System.Web.UI.Control)(@__ctrl)).ID = "SymbolSensor";
			@__ctrl.Width = ((int)(30));
			@__ctrl.Height = ((int)(20));
			@__ctrl.Opaque = "NO";
			@__ctrl.Symbol = "SEN";
			@__ctrl.Tooltip = "Show/Hide sensors";
			@__ctrl.Click += new System.EventHandler(this.ClickSensor);
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the switches toggle. The field and handler names use Taster, while the tooltip
		/// text speaks of switches. Its server Click runs ClickTaster.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private usercontrols_button_ascx @__BuildControlSymbolTaster() {
			usercontrols_button_ascx @__ctrl;
			@__ctrl = new usercontrols_button_ascx();
			this.SymbolTaster = @__ctrl;
			@__ctrl.InitializeAsUserControl(this.Page);
			@__ctrl.Type = "Toggle";
			((System.Web.UI.Control)(@__ctrl)).ID = "SymbolTaster";
			@__ctrl.Width = ((int)(30));
			@__ctrl.Height = ((int)(20));
			@__ctrl.Opaque = "NO";
			@__ctrl.Symbol = "TAS";
			@__ctrl.Tooltip = "Show/Hide switches";
			@__ctrl.Click += new System.EventHandler(this.ClickTaster);
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the indicators toggle in the same pattern. Its server Click runs ClickIndicator.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private usercontrols_button_ascx @__BuildControlSymbolIndicator() {
			usercontrols_button_ascx @__ctrl;
			@__ctrl = new usercontrols_button_ascx();
			this.SymbolIndicator = @__ctrl;
			@__ctrl.InitializeAsUserControl(this.Page);
			@__ctrl.Type = "Toggle";
			((System.Web.UI.Control)(@__ctrl)).ID = "SymbolIndicator";
			@__ctrl.Width = ((int)(30));
			@__ctrl.Height = ((int)(20));
			@__ctrl.Opaque = "NO";
			@__ctrl.Symbol = "IND";
			@__ctrl.Tooltip = "Show/Hide indicators";
			@__ctrl.Click += new System.EventHandler(this.ClickIndicator);
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the audio and video toggle, the last of the eleven toolbar buttons. Its server
		/// Click runs ClickAudioVideo.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private usercontrols_button_ascx @__BuildControlSymbolAudioVideo() {
			usercontrols_button_ascx @__ctrl;
			@__ctrl = new usercontrols_button_ascx();
			this.SymbolAudioVideo = @__ctrl;
			@__ctrl.InitializeAsUserControl(this.Page);
			@__ctrl.Type = "Toggle";
			((System.Web.UI.Control)(@__ctrl)).ID = "SymbolAudioVideo";
			@__ctrl.Width = ((int)(30));
			@__ctrl.Height = ((int)(20));
			@__ctrl.Opaque = "NO";
			@__ctrl.Symbol = "MM(";
			@__ctrl.Tooltip = "Show/Hide Audio and video";
			@__ctrl.Click += new System.EventHandler(this.ClickAudioVideo);
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the toolbar DIV with the map_buttons_div class and eleven button children. Unlike
		/// DivBody, no whitespace literals go between the children, so indexes 0 to 10 match the
		/// build order exactly. __Render__control1 depends on that mapping.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivSymbols() {
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("DIV");
			this.DivSymbols = @__ctrl;
			@__ctrl.ID = "DivSymbols";
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "map_buttons_div");
			usercontrols_button_ascx @__ctrl1;
			@__ctrl1 = this.@__BuildControlSymbolMove();
			System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(@__ctrl1);
			usercontrols_button_ascx @__ctrl2;
			@__ctrl2 = this.@__BuildControlSymbolDragAndDrop();
			@__parser.AddParsedSubObject(@__ctrl2);
			usercontrols_button_ascx @__ctrl3;
			@__ctrl3 = this.@__BuildControlSymbolConfig();
			@__parser.AddParsedSubObject(@__ctrl3);
			usercontrols_button_ascx @__ctrl4;
			@__ctrl4 = this.@__BuildControlSymbolSingleClickMode();
			@__parser.AddParsedSubObject(@__ctrl4);
			usercontrols_button_ascx @__ctrl5;
			@__ctrl5 = this.@__BuildControlSymbolZoomMode();
			@__parser.AddParsedSubObject(@__ctrl5);
			usercontrols_button_ascx @__ctrl6;
			@__ctrl6 = this.@__BuildControlSymbolActor();
			@__parser.AddParsedSubObject(@__ctrl6);
			usercontrols_button_ascx @__ctrl7;
			@__ctrl7 = this.@__BuildControlSymbolMeteo();
			@__parser.AddParsedSubObject(@__ctrl7);
			usercontrols_button_ascx @__ctrl8;
			@__ctrl8 = this.@__BuildControlSymbolSensor();
			@__parser.AddParsedSubObject(@__ctrl8);
			usercontrols_button_ascx @__ctrl9;
			@__ctrl9 = this.@__BuildControlSymbolTaster();
			@__parser.AddParsedSubObject(@__ctrl9);
			usercontrols_button_ascx @__ctrl10;
			@__ctrl10 = this.@__BuildControlSymbolIndicator();
			@__parser.AddParsedSubObject(@__ctrl10);
			usercontrols_button_ascx @__ctrl11;
			@__ctrl11 = this.@__BuildControlSymbolAudioVideo();
			@__parser.AddParsedSubObject(@__ctrl11);
			// From here on __Render__control1 decides which children are written. A child that is
			// skipped still exists in the control tree; it just produces no markup.
			@__ctrl.SetRenderMethodDelegate(new System.Web.UI.RenderMethod(this.@__Render__control1));
			return @__ctrl;
		}
		
		/// <summary>
		/// Renders the toolbar. Indexes 0 to 2 each depend on a SecurityHelper right, indexes 3 and
		/// 4 on a panel parameter, and indexes 5 to 10 are always written. A user without any of
		/// the three rights sees only the toggles.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private void @__Render__control1(System.Web.UI.HtmlTextWriter @__w, System.Web.UI.Control parameterContainer) {
			@__w.Write("\r\n                ");
			// Index 0 is SymbolMove. The result is compared to true, so it is shown only when
			// HasRight returns true for this right name with a null second argument.
			if ((global::SecurityHelper.HasRight("PROGRAMM_OF_MAP_SM", null) == true)) {
				parameterContainer.Controls[0].RenderControl(@__w);
				@__w.Write("\r\n                ");
			}
			// Index 1 is SymbolDragAndDrop. It is checked on its own right name, independently of
			// the Move button above.
			if ((global::SecurityHelper.HasRight("PROGRAMM_OF_MAP_DD", null) == true)) {
				parameterContainer.Controls[1].RenderControl(@__w);
				@__w.Write("\r\n                ");
			}
			// Index 2 is SymbolConfig. The verbatim string after it writes a line break and spaces
			// only when the button itself is written.
			if ((global::SecurityHelper.HasRight("PROGRAMM_OF_MAP_CP", null) == true)) {
				parameterContainer.Controls[2].RenderControl(@__w);
				@__w.Write(@"                

"                );
			}
			// Index 3 is the single/double click toggle. It is shown only when the panel parameter
			// ETOWN_SYMBOLS reads exactly "ON"; any other value, including a missing one (the second
			// argument is only the default), hides it.
			if ((visi2Helper.GetPanelParameter("ETOWN_SYMBOLS", "DDP") == "ON")) {
				parameterContainer.Controls[3].RenderControl(@__w);
				@__w.Write("\r\n                ");
			}
			// Index 4 is the zoom toggle. It follows the same parameter and the same exact "ON"
			// rule, so both toggles are shown or hidden together.
			if ((visi2Helper.GetPanelParameter("ETOWN_SYMBOLS", "DBL") == "ON")) {
				parameterContainer.Controls[4].RenderControl(@__w);
				@__w.Write("\r\n                ");
			}
			// Written on every render, whether or not the gated buttons before it appeared.
			@__w.Write("\r\n                \r\n                ");
			// Indexes 5 to 10 are, in order, the persons, meteo, sensors, switches, indicators and
			// audio-video toggles. No right or parameter check applies to them.
			parameterContainer.Controls[5].RenderControl(@__w);
			@__w.Write("\r\n                ");
			parameterContainer.Controls[6].RenderControl(@__w);
			@__w.Write("\r\n                ");
			parameterContainer.Controls[7].RenderControl(@__w);
			@__w.Write("\r\n                ");
			parameterContainer.Controls[8].RenderControl(@__w);
			@__w.Write("\r\n                ");
			parameterContainer.Controls[9].RenderControl(@__w);
			@__w.Write("\r\n                ");
			parameterContainer.Controls[10].RenderControl(@__w);
			@__w.Write("\r\n            ");
		}
		
		/// <summary>
		/// Creates the map image. Src starts empty, so no image is requested until something sets
		/// it. The relative position with zero left and top keeps the image where normal flow puts
		/// it.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlImage @__BuildControlimageMap() {
			System.Web.UI.HtmlControls.HtmlImage @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlImage();
			this.imageMap = @__ctrl;
			@__ctrl.ID = "imageMap";
			@__ctrl.Alt = "";
			@__ctrl.Src = "";
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "POSITION: relative; LEFT: 0px; TOP: 0px");
			return @__ctrl;
		}
		
		/// <summary>
		/// Creates an empty DIV with a fixed ID and stores it in DivActors. It gets no children or
		/// attributes here, so anything it shows must be added later.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivActors() {
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("DIV");
			this.DivActors = @__ctrl;
			@__ctrl.ID = "DivActors";
			return @__ctrl;
		}
		
		/// <summary>
		/// Creates the empty meteo DIV and stores it in DivMeteo, in the same way as DivActors.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivMeteo() {
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("DIV");
			this.DivMeteo = @__ctrl;
			@__ctrl.ID = "DivMeteo";
			return @__ctrl;
		}
		
		/// <summary>
		/// Creates the empty sensors DIV and stores it in DivSensors.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivSensors() {
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("DIV");
			this.DivSensors = @__ctrl;
			@__ctrl.ID = "DivSensors";
			return @__ctrl;
		}
		
		/// <summary>
		/// Creates the empty switches DIV and stores it in DivSwitches.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivSwitches() {
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("DIV");
			this.DivSwitches = @__ctrl;
			@__ctrl.ID = "DivSwitches";
			return @__ctrl;
		}
		
		/// <summary>
		/// Creates the empty indicators DIV and stores it in DivIndicators.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivIndicators() {
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("DIV");
			this.DivIndicators = @__ctrl;
			@__ctrl.ID = "DivIndicators";
			return @__ctrl;
		}
		
		/// <summary>
		/// Creates the empty audio and video DIV and stores it in DivAudioVideo.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivAudioVideo() {
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("DIV");
			this.DivAudioVideo = @__ctrl;
			@__ctrl.ID = "DivAudioVideo";
			return @__ctrl;
		}
		
		/// <summary>
		/// Creates the empty frames DIV and stores it in DivFrames. It is the last child of
		/// DivBody, so in document order it follows every other layer.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivFrames() {
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("DIV");
			this.DivFrames = @__ctrl;
			@__ctrl.ID = "DivFrames";
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the map area: the image first, then seven layer DIVs, each preceded by a
		/// whitespace literal. There is no render delegate, so default rendering writes them in
		/// this order, literals included. Counting by index would give 1 for the image and 3 for
		/// DivActors, not 0 and 1.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlDivBody() {
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("DIV");
			this.DivBody = @__ctrl;
			@__ctrl.ID = "DivBody";
			System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
			System.Web.UI.HtmlControls.HtmlImage @__ctrl1;
			@__ctrl1 = this.@__BuildControlimageMap();
			@__parser.AddParsedSubObject(@__ctrl1);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
			@__ctrl2 = this.@__BuildControlDivActors();
			@__parser.AddParsedSubObject(@__ctrl2);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl3;
			@__ctrl3 = this.@__BuildControlDivMeteo();
			@__parser.AddParsedSubObject(@__ctrl3);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl4;
			@__ctrl4 = this.@__BuildControlDivSensors();
			@__parser.AddParsedSubObject(@__ctrl4);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl5;
			@__ctrl5 = this.@__BuildControlDivSwitches();
			@__parser.AddParsedSubObject(@__ctrl5);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl6;
			@__ctrl6 = this.@__BuildControlDivIndicators();
			@__parser.AddParsedSubObject(@__ctrl6);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl7;
			@__ctrl7 = this.@__BuildControlDivAudioVideo();
			@__parser.AddParsedSubObject(@__ctrl7);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n                "));
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl8;
			@__ctrl8 = this.@__BuildControlDivFrames();
			@__parser.AddParsedSubObject(@__ctrl8);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the server form and adds, in order, the script manager, the update panel, the
		/// second panel-name literal, the toolbar and the map area. Hidden fields and buttons must
		/// sit inside a server form to render, which is why all of them are nested here.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlForm @__BuildControlMainForm() {
			System.Web.UI.HtmlControls.HtmlForm @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlForm();
			this.MainForm = @__ctrl;
			@__ctrl.ID = "MainForm";
			System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			System.Web.UI.ScriptManager @__ctrl1;
			@__ctrl1 = this.@__BuildControlMainScriptManager();
			// Added before UpdatePanelMain, so the script manager is already in place when the
			// panel registers with it.
			@__parser.AddParsedSubObject(@__ctrl1);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			System.Web.UI.UpdatePanel @__ctrl2;
			@__ctrl2 = this.@__BuildControlUpdatePanelMain();
			@__parser.AddParsedSubObject(@__ctrl2);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			System.Web.UI.WebControls.Literal @__ctrl3;
			@__ctrl3 = this.@__BuildControlPanelName2();
			@__parser.AddParsedSubObject(@__ctrl3);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl4;
			@__ctrl4 = this.@__BuildControlDivSymbols();
			@__parser.AddParsedSubObject(@__ctrl4);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl5;
			@__ctrl5 = this.@__BuildControlDivBody();
			@__parser.AddParsedSubObject(@__ctrl5);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
			return @__ctrl;
		}
		
		/// <summary>
		/// Creates the loading image with an app-relative source, resolved against the application
		/// root when it renders. It sits outside MainForm, between the two resource markup slices
		/// in PageDiv.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlImage @__BuildControlAniamtedLoading() {
			System.Web.UI.HtmlControls.HtmlImage @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlImage();
			this.AniamtedLoading = @__ctrl;
			@__ctrl.ID = "AniamtedLoading";
			@__ctrl.Alt = "";
			@__ctrl.Src = "~/images/loading.gif";
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds PageDiv: the form, a slice of the string resource, the loading image, and a
		/// second slice. Each slice is offset then length into the resource pointer set in
		/// FrameworkInitialize. The second slice starts at 2893, which is 2118 plus 775, so the two
		/// slices are back to back in the resource.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlPageDiv() {
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("DIV");
			this.PageDiv = @__ctrl;
			@__ctrl.ID = "PageDiv";
			System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
			System.Web.UI.HtmlControls.HtmlForm @__ctrl1;
			@__ctrl1 = this.@__BuildControlMainForm();
			@__parser.AddParsedSubObject(@__ctrl1);
			// The final true argument tells CreateResourceBasedLiteralControl that this slice
			// holds ASCII only.
			@__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(2118, 775, true));
			System.Web.UI.HtmlControls.HtmlImage @__ctrl2;
			@__ctrl2 = this.@__BuildControlAniamtedLoading();
			@__parser.AddParsedSubObject(@__ctrl2);
			@__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(2893, 410, true));
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the outer body DIV with its style, align, class and width attributes, all set as
		/// plain HTML attributes. Its only real child is PageDiv, placed between two whitespace
		/// literals.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private System.Web.UI.HtmlControls.HtmlGenericControl @__BuildControlPageBody() {
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl;
			@__ctrl = new System.Web.UI.HtmlControls.HtmlGenericControl("DIV");
			this.PageBody = @__ctrl;
			@__ctrl.ID = "PageBody";
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("styleXXX", "position: absolute; top: 5px; right:0px; width: 100%; height: 100%");
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "z-index:0;position:relative;top:5px");
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("align", "right");
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "filter_container bdr-all");
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("width", "800");
			System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl1;
			@__ctrl1 = this.@__BuildControlPageDiv();
			@__parser.AddParsedSubObject(@__ctrl1);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the whole page tree on the page itself. InitializeCulture runs first, so the
		/// culture is set before any child is created. Then come a literal, the head, a resource
		/// slice (offset 4436, length 336), the body DIV and a closing literal, in that order.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private void @__BuildControlTree(panels_computer_map_showmap_aspx @__ctrl) {
			this.InitializeCulture();
			System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n"));
			System.Web.UI.HtmlControls.HtmlHead @__ctrl1;
			@__ctrl1 = this.@__BuildControlhpHead();
			@__parser.AddParsedSubObject(@__ctrl1);
			// This slice needs the string resource pointer, which is why FrameworkInitialize sets
			// the pointer before calling this method.
			@__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(4436, 336, true));
			System.Web.UI.HtmlControls.HtmlGenericControl @__ctrl2;
			@__ctrl2 = this.@__BuildControlPageBody();
			@__parser.AddParsedSubObject(@__ctrl2);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
		}
		
		/// <summary>
		/// Called by the page framework before the lifecycle events. The order matters: base setup,
		/// then the string resource pointer, then the control tree, then the file dependencies,
		/// then request validation. Moving the tree build before SetStringResourcePointer would
		/// leave every resource-based literal with nothing to read from.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		protected override void FrameworkInitialize() {
			base.FrameworkInitialize();
			// Uses the static resource cached by the first constructor call. The second argument,
			// 0, is the starting offset that the later slice offsets are counted from.
			base.SetStringResourcePointer(panels_computer_map_showmap_aspx.@__stringResource, 0);
			this.@__BuildControlTree(this);
			base.AddWrappedFileDependencies(panels_computer_map_showmap_aspx.@__fileDependencies);
			// Turns on request validation for this request, so form, query string and cookie
			// values are checked when page code reads them.
			Request.ValidateInput();
		}
		
		/// <summary>
		/// Returns a fixed value for this page type. It is the same for every instance and every
		/// call, because nothing here depends on state.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public override int GetTypeHashCode() {
			return -25027447;
		}

		/// <summary>
		/// Entry point for IHttpHandler. It passes the context straight to the base page, which
		/// runs the full lifecycle: FrameworkInitialize, tree building, postback events and
		/// rendering.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
		[System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public override void ProcessRequest (System.Web.HttpContext context) {

		base.ProcessRequest (context);
		}

    }
}
