#pragma warning disable 1591

namespace ASP {
    
    
    public partial class panels_computer_assistants_paneldata_panelconfig_aspx : global::Panels_Computer_Assistants_PanelData_PanelConfig, global::System.Web.IHttpHandler {

        /// <summary>
        /// Builds one of the four colour-choice buttons. All four share the same size and the same
        /// click handler, so ButtonColorClicked has to tell them apart through the sender, by its
        /// ID or Color.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButton45() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            // The field is assigned before InitializeAsUserControl, so page code that reads
            // Button45 sees the same instance that ends up in the control tree.
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.Button45 = @__ctrl;
            // The control is initialised against the page before any property is set, so the
            // values below land on a control that is already attached.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button45";
            @__ctrl.Width = 30;
            @__ctrl.Height = 30;
            // The Color string is passed through as it stands. The handler compares against it, so
            // it must stay the same in this method and in ButtonColorClicked.
            @__ctrl.Color = "写";
            // The handler is wired when the control is built, so the click is raised on postback
            // only if the button is rebuilt on every request.
            @__ctrl.Click += new System.EventHandler(this.ButtonColorClicked);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButton46() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.Button46 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button46";
            @__ctrl.Width = 30;
            @__ctrl.Height = 30;
            @__ctrl.Color = "关";
            // Same handler as the other colour buttons, so a new button needs only a distinct ID
            // and Color.
            @__ctrl.Click += new System.EventHandler(this.ButtonColorClicked);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButton47() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.Button47 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button47";
            @__ctrl.Width = 30;
            @__ctrl.Height = 30;
            @__ctrl.Color = "嘉";
            @__ctrl.Click += new System.EventHandler(this.ButtonColorClicked);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx @__BuildControlButton48() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_button_ascx();
            this.Button48 = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "Button48";
            @__ctrl.Width = 30;
            @__ctrl.Height = 30;
            @__ctrl.Color = "表";
            @__ctrl.Click += new System.EventHandler(this.ButtonColorClicked);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_slider_ascx @__BuildControlSliderWallpaperDarken() {
            global::ASP.usercontrols_slider_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_slider_ascx();
            this.SliderWallpaperDarken = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SliderWallpaperDarken";
            @__ctrl.Width = 250;
            @__ctrl.Height = 40;
            @__ctrl.MinVal = 0;
            @__ctrl.MaxVal = 100;
            // The step has to divide the range evenly, or the top value 100 cannot be reached.
            // With 100 / 10 = 10 steps, it can.
            @__ctrl.StepVal = 10;
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_slider_ascx @__BuildControlSliderColorDarken() {
            global::ASP.usercontrols_slider_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_slider_ascx();
            this.SliderColorDarken = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SliderColorDarken";
            @__ctrl.Width = 250;
            @__ctrl.Height = 40;
            @__ctrl.MinVal = 0;
            @__ctrl.MaxVal = 100;
            // This slider uses the same 0..100 range in steps of 10 as the wallpaper slider, so
            // code that stores either value can treat both alike.
            @__ctrl.StepVal = 10;
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control5() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("TD");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("<b>按钮色值</b>"));
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_slider_ascx @__BuildControlSliderButtonTransparency() {
            global::ASP.usercontrols_slider_ascx @__ctrl;
            @__ctrl = new global::ASP.usercontrols_slider_ascx();
            this.SliderButtonTransparency = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "SliderButtonTransparency";
            @__ctrl.Width = 250;
            @__ctrl.Height = 40;
            @__ctrl.MinVal = 0;
            @__ctrl.MaxVal = 100;
            @__ctrl.StepVal = 10;
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxButtonColor() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxButtonColor = @__ctrl;
            // The skin is applied before ID and Width are set, so the explicit 80px width below
            // wins over any skin width.
            @__ctrl.ApplyStyleSheetSkin(this);
            // The client script in __control4 refers to this ID by name in
            // showColorDialog(TextBoxButtonColor). Renaming the ID without changing that literal
            // leaves the picker icon pointing at nothing.
            @__ctrl.ID = "TextBoxButtonColor";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(80D, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("skinid", "skinTB");
            @__ctrl.ToolTip = "点击色块右侧的十六边形合拢图标可以拾色";
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxButtonPressColor() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxButtonPressColor = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            // Referred to by name in the picker icon's onclick in __control4. Keep the two in
            // step.
            @__ctrl.ID = "TextBoxButtonPressColor";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(80D, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("skinid", "skinTB");
            @__ctrl.ToolTip = "点击色块右侧的十六边形合拢图标可以拾色";
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control4() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("TD");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // This span is opened here and closed in the literal after the slider. Moving the
            // slider out of this pair breaks the markup.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("<span style=\'font-size:6pt;color:gray\'>"));
            global::ASP.usercontrols_slider_ascx @__ctrl1 = this.__BuildControlSliderButtonTransparency();
            @__parser.AddParsedSubObject(@__ctrl1);
            // The hint shows the two accepted input forms, a hex code such as #d1dbf0 or
            // rgb(r,g,b). The example is the same colour this row uses as its bgcolor.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("</span><br>e.g. #d1dbf0 or rgb(r,g,b)<br>"));
            global::System.Web.UI.WebControls.TextBox @__ctrl2 = this.__BuildControlTextBoxButtonColor();
            @__parser.AddParsedSubObject(@__ctrl2);
            // The picker icon has to follow its text box directly. The onclick argument names the
            // box by its ID, so it must match TextBoxButtonColor exactly.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("<img onclick=showColorDialog(TextBoxButtonColor) class=\"imgColorDialog\" title=\"拾色器\"  src=" +
                        "\"/img/collapse.gif\"><br><b>按钮按下时的色值</b><br>e.g. #153880 or rgb(r,g,b)<br>"));
            global::System.Web.UI.WebControls.TextBox @__ctrl3 = this.__BuildControlTextBoxButtonPressColor();
            @__parser.AddParsedSubObject(@__ctrl3);
            // The same rule applies to the pressed colour box: the argument must match the
            // TextBoxButtonPressColor ID.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("<img onclick=showColorDialog(TextBoxButtonPressColor) c" +
                        "lass=\"imgColorDialog\" title=\"拾色器\"  src=\"/img/collapse.gif\">"));
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildUp__control3(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl3 = this.__BuildControl__control5();
            @__ctrl.Add(@__ctrl3);
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl6 = this.__BuildControl__control4();
            @__ctrl.Add(@__ctrl6);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow @__BuildControltr_button() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
            this.tr_button = @__ctrl;
            @__ctrl.ID = "tr_button";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("bgcolor", "#d1dbf0");
            // The cells are built only after the ID is set, so the row's ID is fixed before its
            // children exist.
            this.__BuildUp__control3(@__ctrl.Cells);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control8() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("TD");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("<b>滑块色值</b>"));
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxSliderProgressColor() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxSliderProgressColor = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxSliderProgressColor";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(80D, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("skinid", "skinTB");
            @__ctrl.ToolTip = "点击色块右侧的十六边形合拢图标可以拾色";
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control7() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("TD");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("e.g. #153880 or rgb(r,g,b)<br>"));
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.__BuildControlTextBoxSliderProgressColor();
            @__parser.AddParsedSubObject(@__ctrl1);
            // The onclick argument must match the TextBoxSliderProgressColor ID.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("<img onclick=showColorDialog(TextBoxSliderProgressColor) class=\"imgColorDi" +
                        "alog\" title=\"拾色器\"  src=\"/img/collapse.gif\">"));
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildUp__control6(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl3 = this.__BuildControl__control8();
            @__ctrl.Add(@__ctrl3);
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl6 = this.__BuildControl__control7();
            @__ctrl.Add(@__ctrl6);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow @__BuildControltr_slider() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
            this.tr_slider = @__ctrl;
            @__ctrl.ID = "tr_slider";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("bgcolor", "#c4d2f0");
            this.__BuildUp__control6(@__ctrl.Cells);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control11() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("TD");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("<b>滚动类型</b>"));
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControlListItemL2R() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "L2R";
            @__ctrl.Value = "0";
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControlListItemR2L() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "R2L";
            @__ctrl.Value = "1";
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem @__BuildControlListItemRound() {
            global::System.Web.UI.WebControls.ListItem @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();
            @__ctrl.Text = "Round";
            @__ctrl.Value = "2";
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildUpListBoxScrollingItems(System.Web.UI.WebControls.ListItemCollection @__ctrl) {
            global::System.Web.UI.WebControls.ListItem @__ctrl1 = this.__BuildControlListItemL2R();
            @__ctrl.Add(@__ctrl1);
            global::System.Web.UI.WebControls.ListItem @__ctrl2 = this.__BuildControlListItemR2L();
            @__ctrl.Add(@__ctrl2);
            global::System.Web.UI.WebControls.ListItem @__ctrl3 = this.__BuildControlListItemRound();
            @__ctrl.Add(@__ctrl3);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListBox @__BuildControlListBoxScrolling() {
            global::System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.ListBox();
            this.ListBoxScrolling = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "ListBoxScrolling";
            // With Rows = 1 and single selection, the list shows one line, and exactly one
            // scrolling type can be chosen at a time.
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(200D, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("OnChange", "onListBoxScrollingChange");
            // The items are added after the attributes are set, and they are added every time the
            // control is built, so the list always holds these three entries before any view state
            // is restored.
            this.__BuildUpListBoxScrollingItems(@__ctrl.Items);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxScrollbarColor() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxScrollbarColor = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxScrollbarColor";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(80D, System.Web.UI.WebControls.UnitType.Pixel);
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("skinid", "skinTB");
            @__ctrl.ToolTip = "点击色块右侧的十六边形合拢图标可以拾色";
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxScrollbuttonsScrolling() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxScrollbuttonsScrolling = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxScrollbuttonsScrolling";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(30D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control10() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("TD");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n         "));
            global::System.Web.UI.WebControls.ListBox @__ctrl1 = this.__BuildControlListBoxScrolling();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n      <b>滚动条<br>¡°步长</b> <span style=\'letter-spacing:0.5px\'>\r\n      "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2 = this.__BuildControlTextBoxScrollbarColor();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n      </span>\r\n      <span style=\'display:none;lette" +
                        "r-spacing:-0.2px\'>手柄样式<br>\r\n      "));
            global::System.Web.UI.WebControls.TextBox @__ctrl3 = this.__BuildControlTextBoxScrollbuttonsScrolling();
            @__parser.AddParsedSubObject(@__ctrl3);
            // Appends the rest of this cell's markup from the page's resource block. The arguments
            // are offset 0 and length 422, and they must match that block.
            @__parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 422, false));
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildUp__control9(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl3 = this.__BuildControl__control11();
            @__ctrl.Add(@__ctrl3);
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl6 = this.__BuildControl__control10();
            @__ctrl.Add(@__ctrl6);
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow @__BuildControltr_scrolling() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
            this.tr_scrolling = @__ctrl;
            @__ctrl.ID = "tr_scrolling";
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("bgcolor", "#b5ccf0");
            this.__BuildUp__control9(@__ctrl.Cells);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control14() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("TD");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("        \t\t\t\t\r\n        "));
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxGridSizeMove() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxGridSizeMove = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxGridSizeMove";
            // Both grid width boxes are 20px wide. This suits short numbers of about two digits.
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(20D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.TextBox @__BuildControlTextBoxGridSizeResize() {
            global::System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new global::System.Web.UI.WebControls.TextBox();
            this.TextBoxGridSizeResize = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this);
            @__ctrl.ID = "TextBoxGridSizeResize";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(20D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell @__BuildControl__control13() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("TD");
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            // The span id showGridSizeMove is an element id for client script. It is separate from
            // the server ID TextBoxGridSizeMove.
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n      <b><span style=\'color:#153880;\' class=textwarning title=\"点击任意移动栅格以修改破除效果\" id=showGridSizeMove>移动栅格宽度</span></b><b" +
                        "r>\r\n      "));
            global::System.Web.UI.WebControls.TextBox @__ctrl1 = this.__BuildControlTextBoxGridSizeMove();
            @__parser.AddParsedSubObject(@__ctrl1);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n      <br>\r\n      <b><span style=\"color" +
                        ":#153880;\" class=textwarning title=\"点击任意缩放栅格以修改破除效果\">缩放栅格宽度</span></b><br>\r\n      "));
            global::System.Web.UI.WebControls.TextBox @__ctrl2 = this.__BuildControlTextBoxGridSizeResize();
            @__parser.AddParsedSubObject(@__ctrl2);
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n      "));
            return @__ctrl;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildUp__control12(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl3 = this.__BuildControl__control14();
            @__ctrl.Add(@__ctrl3);
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl6 = this.__BuildControl__control13();
            @__ctrl.Add(@__ctrl6);
        }
    }
}

#pragma warning restore 1591
