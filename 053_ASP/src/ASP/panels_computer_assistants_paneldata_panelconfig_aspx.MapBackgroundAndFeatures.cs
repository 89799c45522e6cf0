/*
 * Builds part of a configuration page's control tree: three table rows (background, map display
 * and mirroring, zoom mode) that all render hidden, plus the captions, cells and on/off list boxes
 * of a function-permissions block. Each row builder creates an HtmlTableRow, sets its id and an
 * inline display:none style, then passes its Cells to a helper that adds one cell per column in
 * order. Each cell builder appends whitespace and HTML literals around labels, check boxes and
 * list boxes, so the call order is the render order. Row, label, check box and list box builders
 * ask WebObjectActivatorStandIn.WebObjectActivator for an instance when it is set and otherwise
 * construct one directly. Controls that page code reads later are stored in page fields; the
 * captions are reached only through their parent's Controls.
 */
namespace ASP {
	using System;
	using System.ComponentModel;
	using System.Globalization;
	using System.Web;
	using System.Security.Authentication;
	using System.Web.Security;
	using System.Web.SessionState;
	using System.Web.UI;
	using System.Web.UI.WebControls;
	using System.Web.UI.WebControls.WebParts;
	using System.Web.UI.HtmlControls;
	using System.Resources;
	using System.Web.UI.WebControls.Expressions;
	
	
	public partial class panels_computer_assistants_paneldata_panelconfig_aspx : global::Panels_Computer_Assistants_PanelData_PanelConfig, System.Web.IHttpHandler {
		
		
		/// <summary>
		/// Creates the check box for hiding the background grid. The DebuggerNonUserCode attribute
		/// lets a debugger set to user code only step over this method and every other builder
		/// here.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxBackgroundHideGrid() {
			global::System.Web.UI.WebControls.CheckBox @__ctrl;
			// When the activator is set, the instance comes from that IServiceProvider, so an
			// application-wide provider can supply or wrap the control; when it is null the public
			// parameterless constructor is used. The result is a direct cast, so a provider that
			// returns an object of another type throws InvalidCastException at this point.
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.CheckBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.CheckBox))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.CheckBox();
			}
			// The page field is set before any property, so the field and the control placed in
			// the tree are the same object and later page code sees the configured instance.
			this.CheckBoxBackgroundHideGrid = @__ctrl;
			// The skin is applied before ID and Text are assigned, so these explicit values win
			// over any the page's style sheet theme sets for the same properties. The same order
			// is used in every label, check box and list box builder.
			@__ctrl.ApplyStyleSheetSkin(this);
			// The ID is the base of the control's client and form name; the posted checked state
			// is matched back to this control through it, so renaming it changes the posted field
			// key.
			@__ctrl.ID = "CheckBoxBackgroundHideGrid";
			// The caption is the entry with this key in the global resource class named Resource,
			// resolved for the current UI culture. Convert.ToString returns an empty string for a
			// null object, so a lookup that yields null gives an empty caption rather than an
			// exception.
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_BACKGROUND_HIDE_GRID"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// Builds the second cell of the background row: the hide-grid check box between two
		/// whitespace literals.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control79() {
			global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
			// Cells are constructed directly with the td tag name and do not go through the
			// activator, unlike the rows and web controls.
			@__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
			global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
			// AddParsedSubObject appends to the cell's Controls in call order, so the literals and
			// the check box render exactly in this sequence.
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			global::System.Web.UI.WebControls.CheckBox __ctrl1;
			__ctrl1 = this.__BuildControlCheckBoxBackgroundHideGrid();
			@__parser.AddParsedSubObject(__ctrl1);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
			return @__ctrl;
		}
		
		/// <summary>
		/// Fills the background row's cells in column order, the cell from
		/// __BuildControl__control77 first and the hide-grid cell second. Swapping the two Add
		/// calls swaps the rendered columns.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private void __BuildControl__control76(global::System.Web.UI.HtmlControls.HtmlTableCellCollection __ctrl) {
			global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
			@__ctrl1 = this.__BuildControl__control77();
			__ctrl.Add(@__ctrl1);
			global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2;
			@__ctrl2 = this.__BuildControl__control79();
			__ctrl.Add(@__ctrl2);
		}
		
		/// <summary>
		/// Creates the background row, stores it in tr_background so page code can reach it, and
		/// fills it with two cells.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.HtmlControls.HtmlTableRow __BuildControltr_background() {
			global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.HtmlControls.HtmlTableRow)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTableRow))));
			}
			else {
				@__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
			}
			this.tr_background = @__ctrl;
			// The row is given its id and the inline style before its cells are built; the style
			// is written through IAttributeAccessor, so it is rendered as a raw style attribute.
			@__ctrl.ID = "tr_background";
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
			// With display:none in place, the row and all cells added here are sent to the browser
			// but stay invisible until that style attribute is changed.
			this.__BuildControl__control76(@__ctrl.Cells);
			return @__ctrl;
		}
		
		/// <summary>
		/// Caption for the map row. It has no ID and is not kept in a field, so it can only be
		/// found through its parent cell's Controls; ASP.NET assigns an automatic id if one is ever
		/// needed.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.Label __BuildControl__control82() {
			global::System.Web.UI.WebControls.Label @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.Label();
			}
			@__ctrl.ApplyStyleSheetSkin(this);
			// Uses the same BUILDING_SECTION key as the permissions block's caption, which is a
			// separate label instance because a control can have only one parent.
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUILDING_SECTION"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// First cell of the map row: the building-section caption wrapped in a b element.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control81() {
			global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
			@__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
			global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
			// The opening b tag and the closing tag are in two separate literals around the label,
			// so any control inserted between them also renders bold.
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <b>\r\n            "));
			global::System.Web.UI.WebControls.Label __ctrl1;
			__ctrl1 = this.__BuildControl__control82();
			@__parser.AddParsedSubObject(__ctrl1);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </b>\r\n    "));
			return @__ctrl;
		}
		
		/// <summary>
		/// Caption placed in front of the topology display-mode list.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.Label __BuildControl__control84() {
			global::System.Web.UI.WebControls.Label @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.Label();
			}
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_BUILDING_SECTION_DISPLAY_MODE"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// Creates the single-selection topology display-mode list at 150 pixels wide. No items are
		/// added here, so the list starts empty and only offers items added to Items after this
		/// builder returns.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxTopoDisplayMode() {
			global::System.Web.UI.WebControls.ListBox @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.ListBox();
			}
			// Stored in ListBoxTopoDisplayMode so page code can fill the list and read its
			// selection.
			this.ListBoxTopoDisplayMode = @__ctrl;
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.ID = "ListBoxTopoDisplayMode";
			// Rows of 1 combined with single selection renders a select element of size 1, which
			// browsers show as a drop-down rather than a scrolling box.
			@__ctrl.Rows = ((int)(1));
			@__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
			global::System.Web.UI.WebControls.Unit __unitWidth;
			// The width string goes through the Unit type converter rather than a Unit
			// constructor.
			global::System.Web.UI.WebControls.UnitConverter unitConverter = ((global::System.Web.UI.WebControls.UnitConverter)(System.ComponentModel.TypeDescriptor.GetConverter(typeof(global::System.Web.UI.WebControls.Unit))));
			// A bare number with no suffix parses as pixels, so "150" becomes a 150-pixel width; a
			// string the converter cannot parse throws while the page is being built.
			__unitWidth = ((global::System.Web.UI.WebControls.Unit)(unitConverter.ConvertFrom(null, null, "150")));
			@__ctrl.Width = __unitWidth;
			return @__ctrl;
		}
		
		/// <summary>
		/// Caption placed in front of the two mirror check boxes.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.Label __BuildControl__control85() {
			global::System.Web.UI.WebControls.Label @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.Label();
			}
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_BUILDING_SECTION_MIRROR"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// Creates the horizontal-flip check box and stores it in CheckBoxFlipHorizontal; its
		/// caption comes from the HORIZONTAL resource key.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxFlipHorizontal() {
			global::System.Web.UI.WebControls.CheckBox @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.CheckBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.CheckBox))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.CheckBox();
			}
			this.CheckBoxFlipHorizontal = @__ctrl;
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.ID = "CheckBoxFlipHorizontal";
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "HORIZONTAL"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// Creates the vertical-flip check box and stores it in CheckBoxFlipVertical; its caption
		/// comes from the VERTICAL resource key.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.CheckBox __BuildControlCheckBoxFlipVertical() {
			global::System.Web.UI.WebControls.CheckBox @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.CheckBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.CheckBox))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.CheckBox();
			}
			this.CheckBoxFlipVertical = @__ctrl;
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.ID = "CheckBoxFlipVertical";
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "VERTICAL"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// Second cell of the map row, rendered in this order: display-mode caption, a space, the
		/// display-mode list, two line breaks, the mirror caption, a space, the horizontal check
		/// box, two non-breaking spaces and the vertical check box. Each builder it calls also sets
		/// a page field, so a second call would leave those fields pointing at the newer instances.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control83() {
			global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
			@__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
			global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			global::System.Web.UI.WebControls.Label __ctrl1;
			__ctrl1 = this.__BuildControl__control84();
			@__parser.AddParsedSubObject(__ctrl1);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" "));
			global::System.Web.UI.WebControls.ListBox __ctrl2;
			__ctrl2 = this.__BuildControlListBoxTopoDisplayMode();
			@__parser.AddParsedSubObject(__ctrl2);
			// The two br elements put the mirror options on their own line below the display-mode
			// list.
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <br/><br/>\r\n\r\n        "));
			global::System.Web.UI.WebControls.Label __ctrl3;
			__ctrl3 = this.__BuildControl__control85();
			@__parser.AddParsedSubObject(__ctrl3);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl(" "));
			global::System.Web.UI.WebControls.CheckBox __ctrl4;
			__ctrl4 = this.__BuildControlCheckBoxFlipHorizontal();
			@__parser.AddParsedSubObject(__ctrl4);
			// The two nbsp entities keep a fixed gap between the horizontal and vertical check
			// boxes; plain spaces would collapse into one.
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("&nbsp;&nbsp;"));
			global::System.Web.UI.WebControls.CheckBox __ctrl5;
			__ctrl5 = this.__BuildControlCheckBoxFlipVertical();
			@__parser.AddParsedSubObject(__ctrl5);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n    "));
			return @__ctrl;
		}
		
		/// <summary>
		/// Fills the map row's cells in column order: the bold caption cell first, then the cell
		/// holding the display-mode and mirror settings.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private void __BuildControl__control80(global::System.Web.UI.HtmlControls.HtmlTableCellCollection __ctrl) {
			global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
			@__ctrl1 = this.__BuildControl__control81();
			__ctrl.Add(@__ctrl1);
			global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2;
			@__ctrl2 = this.__BuildControl__control83();
			__ctrl.Add(@__ctrl2);
		}
		
		/// <summary>
		/// Creates the map row, stores it in tr_map and fills it with the caption and settings
		/// cells.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.HtmlControls.HtmlTableRow __BuildControltr_map() {
			global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.HtmlControls.HtmlTableRow)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTableRow))));
			}
			else {
				@__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
			}
			this.tr_map = @__ctrl;
			@__ctrl.ID = "tr_map";
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
			// As with the background row, the inline display:none is set before the cells are
			// built, so the whole row starts hidden.
			this.__BuildControl__control80(@__ctrl.Cells);
			return @__ctrl;
		}
		
		/// <summary>
		/// Caption for the zoom-mode row, using the CONFIG_PANEL_TOPO_ZOOM_MODE key.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.Label __BuildControl__control88() {
			global::System.Web.UI.WebControls.Label @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.Label();
			}
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_TOPO_ZOOM_MODE"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// First cell of the zoom-mode row: the zoom-mode caption inside a b element split across
		/// two literals.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control87() {
			global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
			@__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
			global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <b>\r\n            "));
			global::System.Web.UI.WebControls.Label __ctrl1;
			__ctrl1 = this.__BuildControl__control88();
			@__parser.AddParsedSubObject(__ctrl1);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </b>\r\n    "));
			return @__ctrl;
		}
		
		/// <summary>
		/// Creates the single-selection zoom-mode list at 220 pixels wide and stores it in
		/// ListBoxZoomMode. Like the display-mode list it gets no items here, so it starts empty.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxZoomMode() {
			global::System.Web.UI.WebControls.ListBox @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.ListBox();
			}
			this.ListBoxZoomMode = @__ctrl;
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.ID = "ListBoxZoomMode";
			@__ctrl.Rows = ((int)(1));
			@__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
			global::System.Web.UI.WebControls.Unit __unitWidth;
			global::System.Web.UI.WebControls.UnitConverter unitConverter = ((global::System.Web.UI.WebControls.UnitConverter)(System.ComponentModel.TypeDescriptor.GetConverter(typeof(global::System.Web.UI.WebControls.Unit))));
			// "220" has no unit suffix and therefore parses as 220 pixels, wider than the
			// 150-pixel display-mode list.
			__unitWidth = ((global::System.Web.UI.WebControls.Unit)(unitConverter.ConvertFrom(null, null, "220")));
			@__ctrl.Width = __unitWidth;
			return @__ctrl;
		}
		
		/// <summary>
		/// Description label shown under the zoom-mode list, using the
		/// CONFIG_PANEL_TOPO_ZOOM_MODE_DESC key.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.Label __BuildControl__control90() {
			global::System.Web.UI.WebControls.Label @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.Label();
			}
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_TOPO_ZOOM_MODE_DESC"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// Second cell of the zoom-mode row: the zoom-mode list, then a div holding the description
		/// label.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control89() {
			global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
			@__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
			global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        "));
			global::System.Web.UI.WebControls.ListBox __ctrl1;
			__ctrl1 = this.__BuildControlListBoxZoomMode();
			@__parser.AddParsedSubObject(__ctrl1);
			// The div's opening and closing tags are split across literals around the label, so
			// the description renders in a smaller font with 20 pixels of top padding below the
			// list.
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <div style=\"font-size:smaller;padding-top:20px\">\r\n            "));
			global::System.Web.UI.WebControls.Label __ctrl2;
			__ctrl2 = this.__BuildControl__control90();
			@__parser.AddParsedSubObject(__ctrl2);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </div>\r\n    "));
			return @__ctrl;
		}
		
		/// <summary>
		/// Fills the zoom-mode row's cells: the bold caption cell first, then the list and
		/// description cell.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private void __BuildControl__control86(global::System.Web.UI.HtmlControls.HtmlTableCellCollection __ctrl) {
			global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1;
			@__ctrl1 = this.__BuildControl__control87();
			__ctrl.Add(@__ctrl1);
			global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2;
			@__ctrl2 = this.__BuildControl__control89();
			__ctrl.Add(@__ctrl2);
		}
		
		/// <summary>
		/// Creates the zoom-mode row and stores it in tr_topo_zoom_mode.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.HtmlControls.HtmlTableRow __BuildControltr_topo_zoom_mode() {
			global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.HtmlControls.HtmlTableRow)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.HtmlControls.HtmlTableRow))));
			}
			else {
				@__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
			}
			this.tr_topo_zoom_mode = @__ctrl;
			@__ctrl.ID = "tr_topo_zoom_mode";
			((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display:none");
			// The cells are built after the id and the display:none style are set, so this row
			// also starts hidden.
			this.__BuildControl__control86(@__ctrl.Cells);
			return @__ctrl;
		}
		
		/// <summary>
		/// Caption for the function-permissions block, using the CONFIG_PANEL_FUNCTION_PERMISSIONS
		/// key.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.Label __BuildControl__control93() {
			global::System.Web.UI.WebControls.Label @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.Label();
			}
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CONFIG_PANEL_FUNCTION_PERMISSIONS"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// Cell holding the function-permissions caption inside a b element split across two
		/// literals.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control92() {
			global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
			@__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
			global::System.Web.UI.IParserAccessor @__parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        <b>\r\n            "));
			global::System.Web.UI.WebControls.Label __ctrl1;
			__ctrl1 = this.__BuildControl__control93();
			@__parser.AddParsedSubObject(__ctrl1);
			@__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </b>\r\n    "));
			return @__ctrl;
		}
		
		/// <summary>
		/// Building-section caption for the permissions block; it has no ID or field and is reached
		/// only through its parent's Controls.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.Label __BuildControl__control95() {
			global::System.Web.UI.WebControls.Label @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.Label();
			}
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "BUILDING_SECTION"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// The "on" item of the building-section (map) switch. ListItems are constructed directly
		/// and not through the activator.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.ListItem __BuildControl__control97() {
			global::System.Web.UI.WebControls.ListItem @__ctrl = new global::System.Web.UI.WebControls.ListItem();
			// The posted and SelectedValue string is the fixed "true", while the visible text is
			// localised separately, so code comparing values does not depend on the culture.
			@__ctrl.Value = "true";
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CHOICE_ON"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// The "off" item of the same switch, with the fixed value "false" and the CHOICE_OFF
		/// caption.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.ListItem __BuildControl__control98() {
			global::System.Web.UI.WebControls.ListItem @__ctrl = new global::System.Web.UI.WebControls.ListItem();
			@__ctrl.Value = "false";
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CHOICE_OFF"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// Adds "true" before "false". For example, choosing the CHOICE_ON entry gives
		/// SelectedIndex 0 and SelectedValue "true"; swapping the two Add calls would move "false"
		/// to index 0.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private void __BuildControl__control96(global::System.Web.UI.WebControls.ListItemCollection __ctrl) {
			global::System.Web.UI.WebControls.ListItem @__ctrl1;
			@__ctrl1 = this.__BuildControl__control97();
			__ctrl.Add(@__ctrl1);
			global::System.Web.UI.WebControls.ListItem @__ctrl2;
			@__ctrl2 = this.__BuildControl__control98();
			__ctrl.Add(@__ctrl2);
		}
		
		/// <summary>
		/// Creates the on/off list for the building-section (map) feature and stores it in
		/// ListBoxFeatureMap. It is a one-row, single-selection select 50 pixels wide.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxFeatureMap() {
			global::System.Web.UI.WebControls.ListBox @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.ListBox();
			}
			this.ListBoxFeatureMap = @__ctrl;
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.ID = "ListBoxFeatureMap";
			// One row with single selection renders a drop-down that shows only the current
			// choice.
			@__ctrl.Rows = ((int)(1));
			@__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
			global::System.Web.UI.WebControls.Unit __unitWidth;
			global::System.Web.UI.WebControls.UnitConverter unitConverter = ((global::System.Web.UI.WebControls.UnitConverter)(System.ComponentModel.TypeDescriptor.GetConverter(typeof(global::System.Web.UI.WebControls.Unit))));
			__unitWidth = ((global::System.Web.UI.WebControls.Unit)(unitConverter.ConvertFrom(null, null, "50")));
			@__ctrl.Width = __unitWidth;
			// The two items are added only after the width is set; they are the only items this
			// builder adds.
			this.__BuildControl__control96(@__ctrl.Items);
			return @__ctrl;
		}
		
		/// <summary>
		/// Caption for the assistant on/off list, using the ASSISTANT key.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.Label __BuildControl__control99() {
			global::System.Web.UI.WebControls.Label @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.Label();
			}
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "ASSISTANT"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// The "on" item of the assistant switch, value "true".
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.ListItem __BuildControl__control101() {
			global::System.Web.UI.WebControls.ListItem @__ctrl = new global::System.Web.UI.WebControls.ListItem();
			@__ctrl.Value = "true";
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CHOICE_ON"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// The "off" item of the assistant switch, value "false".
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.ListItem __BuildControl__control102() {
			global::System.Web.UI.WebControls.ListItem @__ctrl = new global::System.Web.UI.WebControls.ListItem();
			@__ctrl.Value = "false";
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CHOICE_OFF"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// Adds the assistant items in the order "true", then "false", matching the other on/off
		/// lists so index 0 means on in each of them.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private void __BuildControl__control100(global::System.Web.UI.WebControls.ListItemCollection __ctrl) {
			global::System.Web.UI.WebControls.ListItem @__ctrl1;
			@__ctrl1 = this.__BuildControl__control101();
			__ctrl.Add(@__ctrl1);
			global::System.Web.UI.WebControls.ListItem @__ctrl2;
			@__ctrl2 = this.__BuildControl__control102();
			__ctrl.Add(@__ctrl2);
		}
		
		/// <summary>
		/// Creates the assistant on/off list, 50 pixels wide, single selection, one row. The field
		/// and ID are spelled ListBoxFeatureAssitants, and both must keep that exact spelling for
		/// page code and posted values to find this control.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxFeatureAssitants() {
			global::System.Web.UI.WebControls.ListBox @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.ListBox();
			}
			// The field is set before the skin and properties, so page code reads the fully
			// configured list.
			this.ListBoxFeatureAssitants = @__ctrl;
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.ID = "ListBoxFeatureAssitants";
			@__ctrl.Rows = ((int)(1));
			@__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
			global::System.Web.UI.WebControls.Unit __unitWidth;
			global::System.Web.UI.WebControls.UnitConverter unitConverter = ((global::System.Web.UI.WebControls.UnitConverter)(System.ComponentModel.TypeDescriptor.GetConverter(typeof(global::System.Web.UI.WebControls.Unit))));
			__unitWidth = ((global::System.Web.UI.WebControls.Unit)(unitConverter.ConvertFrom(null, null, "50")));
			@__ctrl.Width = __unitWidth;
			this.__BuildControl__control100(@__ctrl.Items);
			return @__ctrl;
		}
		
		/// <summary>
		/// Caption for the energy on/off list, using the ENERGY key.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.Label __BuildControl__control103() {
			global::System.Web.UI.WebControls.Label @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.Label();
			}
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "ENERGY"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// The "on" item of the energy switch, value "true".
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.ListItem __BuildControl__control105() {
			global::System.Web.UI.WebControls.ListItem @__ctrl = new global::System.Web.UI.WebControls.ListItem();
			@__ctrl.Value = "true";
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CHOICE_ON"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// The "off" item of the energy switch, value "false".
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.ListItem __BuildControl__control106() {
			global::System.Web.UI.WebControls.ListItem @__ctrl = new global::System.Web.UI.WebControls.ListItem();
			@__ctrl.Value = "false";
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CHOICE_OFF"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// Adds the energy items with "true" at index 0 and "false" at index 1.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private void __BuildControl__control104(global::System.Web.UI.WebControls.ListItemCollection __ctrl) {
			global::System.Web.UI.WebControls.ListItem @__ctrl1;
			@__ctrl1 = this.__BuildControl__control105();
			__ctrl.Add(@__ctrl1);
			global::System.Web.UI.WebControls.ListItem @__ctrl2;
			@__ctrl2 = this.__BuildControl__control106();
			__ctrl.Add(@__ctrl2);
		}
		
		/// <summary>
		/// Creates the energy on/off list, stores it in ListBoxFeatureEnergy and gives it the same
		/// 50-pixel, one-row, single-selection setup as the other feature lists.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxFeatureEnergy() {
			global::System.Web.UI.WebControls.ListBox @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.ListBox();
			}
			this.ListBoxFeatureEnergy = @__ctrl;
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.ID = "ListBoxFeatureEnergy";
			@__ctrl.Rows = ((int)(1));
			@__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
			global::System.Web.UI.WebControls.Unit __unitWidth;
			global::System.Web.UI.WebControls.UnitConverter unitConverter = ((global::System.Web.UI.WebControls.UnitConverter)(System.ComponentModel.TypeDescriptor.GetConverter(typeof(global::System.Web.UI.WebControls.Unit))));
			__unitWidth = ((global::System.Web.UI.WebControls.Unit)(unitConverter.ConvertFrom(null, null, "50")));
			@__ctrl.Width = __unitWidth;
			// Items are filled last, after the width and selection mode are set.
			this.__BuildControl__control104(@__ctrl.Items);
			return @__ctrl;
		}
		
		/// <summary>
		/// Caption for the panels on/off list, using the PANELS key.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.Label __BuildControl__control107() {
			global::System.Web.UI.WebControls.Label @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.Label))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.Label();
			}
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "PANELS"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// The "on" item of the panels switch, value "true".
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.ListItem __BuildControl__control109() {
			global::System.Web.UI.WebControls.ListItem @__ctrl = new global::System.Web.UI.WebControls.ListItem();
			@__ctrl.Value = "true";
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CHOICE_ON"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// The "off" item of the panels switch, value "false".
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.ListItem __BuildControl__control110() {
			global::System.Web.UI.WebControls.ListItem @__ctrl = new global::System.Web.UI.WebControls.ListItem();
			@__ctrl.Value = "false";
			@__ctrl.Text = System.Convert.ToString(this.GetGlobalResourceObject("Resource", "CHOICE_OFF"), global::System.Globalization.CultureInfo.CurrentCulture);
			return @__ctrl;
		}
		
		/// <summary>
		/// Adds the panels items with "true" first and "false" second, the same order as every
		/// other on/off list.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private void __BuildControl__control108(global::System.Web.UI.WebControls.ListItemCollection __ctrl) {
			global::System.Web.UI.WebControls.ListItem @__ctrl1;
			@__ctrl1 = this.__BuildControl__control109();
			__ctrl.Add(@__ctrl1);
			global::System.Web.UI.WebControls.ListItem @__ctrl2;
			@__ctrl2 = this.__BuildControl__control110();
			__ctrl.Add(@__ctrl2);
		}
		
		/// <summary>
		/// Creates the panels on/off list and stores it in ListBoxFeaturePanels, with the same
		/// 50-pixel, one-row, single-selection setup as the other feature lists.
		/// </summary>
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		private global::System.Web.UI.WebControls.ListBox __BuildControlListBoxFeaturePanels() {
			global::System.Web.UI.WebControls.ListBox @__ctrl;
			System.IServiceProvider serviceProvider = global::WebObjectActivatorStandIn.WebObjectActivator;
			if ((serviceProvider != null)) {
				@__ctrl = ((global::System.Web.UI.WebControls.ListBox)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(System.Web.UI.WebControls.ListBox))));
			}
			else {
				@__ctrl = new global::System.Web.UI.WebControls.ListBox();
			}
			this.ListBoxFeaturePanels = @__ctrl;
			@__ctrl.ApplyStyleSheetSkin(this);
			@__ctrl.ID = "ListBoxFeaturePanels";
			@__ctrl.Rows = ((int)(1));
			@__ctrl.SelectionMode = global::System.Web.UI.WebControls.ListSelectionMode.Single;
			global::System.Web.UI.WebControls.Unit __unitWidth;
			global::System.Web.UI.WebControls.UnitConverter unitConverter = ((global::System.Web.UI.WebControls.UnitConverter)(System.ComponentModel.TypeDescriptor.GetConverter(typeof(global::System.Web.UI.WebControls.Unit))));
			__unitWidth = ((global::System.Web.UI.WebControls.Unit)(unitConverter.ConvertFrom(null, null, "50")));
			@__ctrl.Width = __unitWidth;
			// The items are the same two-entry true/false pair; without this call the list would
			// render as an empty drop-down and post no value.
			this.__BuildControl__control108(@__ctrl.Items);
			return @__ctrl;
		}
	}
}
