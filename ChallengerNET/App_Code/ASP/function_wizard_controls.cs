namespace ASP
{
    using System.Web.UI;
    using System.Web.UI.WebControls;

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/FunctionWizard/RemoveControl.ascx (055_ASP/src/RemoveControl.ascx),
    /// which the wizard's controls name as a type; built here from that markup and served precompiled.
    /// </summary>
    public class usercontrols_functionwizard_removecontrol_ascx : global::UserControls_FunctionWizard_RemoveControl
    {
        public usercontrols_functionwizard_removecontrol_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/FunctionWizard/RemoveControl.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            var remove = new usercontrols_button_ascx();
            this.Remove = remove;
            remove.InitializeAsUserControl(this.Page);
            remove.ID = "Remove";
            remove.Symbol = "Assistant/Programm_Assistent_Delete_icon.png";
            remove.Opaque = "5";
            remove.Height = 50;
            remove.Width = 50;
            remove.Click += this.ButtonOnClick;
            ((IParserAccessor)this).AddParsedSubObject(remove);
        }
    }

    /// <summary>
    /// The control class ASP.NET makes from ~/UserControls/FunctionWizard/FunctionPicker.ascx (055_ASP/src/FunctionPicker.ascx),
    /// which the wizard page names as a type; built here from that markup and served precompiled.
    /// </summary>
    public class usercontrols_functionwizard_functionpicker_ascx : global::UserControls_FunctionWizard_FunctionPicker
    {
        private static readonly string[][] Tabs =
        {
            new[] { "tmi-lightblup", "dimmer", "Dimmer", "Dimmers", "PlaceHolderForDimmer" },
            new[] { "tmi-power", "Relais", "Relais", "relaises", "PlaceHolderForRelais" },
            new[] { "tmi-shutter-3", "Shutter", "Shutter", "Shutters", "PlaceHolderForShutter" },
            new[] { "tmi-cool", "Temp", "Temp", "temps", "PlaceHolderForTemp" },
            new[] { "tmi-whiteware-tumbler", "Whiteware", "Whiteware", "whitewares", "PlaceHolderForWhiteware" },
            new[] { "tmi-t", "Operation", "Operation", "operations", "PlaceHolderForOperation" },
            new[] { "tmi-sound", "Audio", "Audio", "audios", "PlaceHolderForAudio" },
            new[] { "tmi-tv", "Video", "Video", "videos", "PlaceHolderForVideo" },
            new[] { "tmi-linewatch", "Time", "Time", "Times", "PlaceHolderForTime" },
            new[] { "tmi-bell", "Alarm", "Alarm", "alarms", "PlaceHolderForAlarm" },
            new[] { "tmi-camera-video", "Camera", "Camera", "Cameras", "PlaceHolderForCamera" },
            new[] { "tmi-lock-closed", "Access", "Access", "Accesses", "PlaceHolderForAccess" },
            new[] { "tmi-envelope-closed", "Message", "Message", "messages", "PlaceHolderForMessage" },
            new[] { "tmi-edit", "Log", "Log", "logs", "PlaceHolderForLog" },
            new[] { "tmi-settings", "Special", "Special", "specials", "PlaceHolderForSpecial" },
        };

        public usercontrols_functionwizard_functionpicker_ascx()
        {
            this.AppRelativeVirtualPath = "~/UserControls/FunctionWizard/FunctionPicker.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.Menu1 = new Menu { ID = "Menu1", CssClass = "menu", Width = 60, Height = 45, Orientation = Orientation.Horizontal, StaticTopSeparatorImageUrl = "~/Theme/Symbols/Assistant/empty.png", StaticEnableDefaultPopOutImage = false };
            this.Menu1.MenuItemClick += this.Menu1_MenuItemClick;
            this.MultiView1 = new MultiView { ID = "MultiView1", ActiveViewIndex = 0 };
            for (int i = 0; i < Tabs.Length; i++)
            {
                string[] tab = Tabs[i];
                this.Menu1.Items.Add(new MenuItem
                {
                    ImageUrl = "/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=40&H=40&Opaque=50&color=4F5D65&Symbol=" + tab[0] + "&SymbolSize=24&SymbolOpaque=100&TextColor=FFFFFF&PressTextColor=blue&ID=" + tab[1],
                    Text = " ",
                    Value = i.ToString(),
                    Selected = i == 0,
                });
                var view = new View { ID = tab[2] };
                var panel = new Panel { ID = tab[3], CssClass = "menuTabView" };
                var inner = new Panel { HorizontalAlign = HorizontalAlign.Justify };
                inner.Attributes["style"] = "display: inline-block; margin-left: 20px;";
                var placeHolder = new PlaceHolder { ID = tab[4] };
                inner.Controls.Add(placeHolder);
                panel.Controls.Add(new LiteralControl("<br/>"));
                panel.Controls.Add(inner);
                view.Controls.Add(new LiteralControl("<table width=\"100%\"><tr valign=\"top\"><td class=\"TabArea\" style=\"width: 100%\">"));
                view.Controls.Add(panel);
                view.Controls.Add(new LiteralControl("</td></tr></table>"));
                this.MultiView1.Views.Add(view);
                this.SetTab(i, view, panel, placeHolder);
            }

            var cancel = new usercontrols_button_ascx();
            this.Cancel = cancel;
            cancel.InitializeAsUserControl(this.Page);
            cancel.ID = "Cancel";
            cancel.Color = "Red";
            cancel.Width = 105;
            cancel.Height = 30;
            cancel.Text = global::Resources.Resource.BUTTON_CANCEL;
            cancel.Click += this.Cancel_OnClick;

            var outer = new Panel { BackColor = System.Drawing.ColorTranslator.FromHtml("#002233"), BorderWidth = 2, Width = Unit.Percentage(100), ForeColor = System.Drawing.Color.White, BorderColor = System.Drawing.ColorTranslator.FromHtml("#2A2A2A"), EnableViewState = false };
            outer.Attributes["style"] = "padding: 4px; margin: 4px; overflow: auto";
            outer.Controls.Add(this.Menu1);
            outer.Controls.Add(this.MultiView1);
            outer.Controls.Add(new LiteralControl("<div class=\"functionPickerAbortContainer\" style=\"text-align: right; margin-right: 10px; margin-bottom: 10px;\">"));
            outer.Controls.Add(cancel);
            outer.Controls.Add(new LiteralControl("</div>"));

            IParserAccessor parser = this;
            parser.AddParsedSubObject(new LiteralControl("<div class=\"menuPopup\" style=\"height: 600px;z-index: 20000\">"));
            parser.AddParsedSubObject(outer);
            parser.AddParsedSubObject(new LiteralControl("</div>"));
        }

        private void SetTab(int index, View view, Panel panel, PlaceHolder placeHolder)
        {
            switch (index)
            {
                case 0: this.Dimmer = view; this.Dimmers = panel; this.PlaceHolderForDimmer = placeHolder; break;
                case 1: this.Relais = view; this.relaises = panel; this.PlaceHolderForRelais = placeHolder; break;
                case 2: this.Shutter = view; this.Shutters = panel; this.PlaceHolderForShutter = placeHolder; break;
                case 3: this.Temp = view; this.temps = panel; this.PlaceHolderForTemp = placeHolder; break;
                case 4: this.Whiteware = view; this.whitewares = panel; this.PlaceHolderForWhiteware = placeHolder; break;
                case 5: this.Operation = view; this.operations = panel; this.PlaceHolderForOperation = placeHolder; break;
                case 6: this.Audio = view; this.audios = panel; this.PlaceHolderForAudio = placeHolder; break;
                case 7: this.Video = view; this.videos = panel; this.PlaceHolderForVideo = placeHolder; break;
                case 8: this.Time = view; this.Times = panel; this.PlaceHolderForTime = placeHolder; break;
                case 9: this.Alarm = view; this.alarms = panel; this.PlaceHolderForAlarm = placeHolder; break;
                case 10: this.Camera = view; this.Cameras = panel; this.PlaceHolderForCamera = placeHolder; break;
                case 11: this.Access = view; this.Accesses = panel; this.PlaceHolderForAccess = placeHolder; break;
                case 12: this.Message = view; this.messages = panel; this.PlaceHolderForMessage = placeHolder; break;
                case 13: this.Log = view; this.logs = panel; this.PlaceHolderForLog = placeHolder; break;
                default: this.Special = view; this.specials = panel; this.PlaceHolderForSpecial = placeHolder; break;
            }
        }
    }

    /// <summary>
    /// The control class ASP.NET makes from ~/Panels/Computer/FunctionWizards/HelperPopUp.ascx (036_part/src/HelperPopUp.ascx),
    /// which the wizard page names as a type; built here from that markup (its fields in Designer/HelperPopUp.ascx.designer.cs) and served precompiled.
    /// </summary>
    public class panels_computer_functionwizards_helperpopup_ascx : global::Panels_Computer_FunctionWizards_HelperPopUp
    {
        public panels_computer_functionwizards_helperpopup_ascx()
        {
            this.AppRelativeVirtualPath = "~/Panels/Computer/FunctionWizards/HelperPopUp.ascx";
        }

        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.ContentBlocker = new Panel { ID = "ContentBlocker", Visible = false, CssClass = "contentBlocker" };
            this.PopUpSimple = new Panel { ID = "PopUpSimple", CssClass = "popup HelperPopUpMainPanel", Width = 450, Height = 160 };
            this.PopUpSimple.Attributes["style"] = "display: none";
            this.SelectedPage = new HiddenField { ID = "SelectedPage" };
            this.SelectedVarName = new HiddenField { ID = "SelectedVarName" };
            this.SelectedLinkedValue = new HiddenField { ID = "SelectedLinkedValue" };
            this.SelectedLinkedValue2 = new HiddenField { ID = "SelectedLinkedValue2" };
            this.ReturnValue = new HiddenField { ID = "ReturnValue" };
            this.DescriptionLabel = new Label { ID = "DescriptionLabel", Text = global::Resources.Resource.OPTIONS };
            this.PopUpDropDown = new DropDownList { ID = "PopUpDropDown", Width = 300 };
            this.PopUpDropDown.Attributes["class"] = "DropDownPopUp";

            Control p = this.PopUpSimple;
            p.Controls.Add(new LiteralControl("<div class=\"HiddenFieldSelectedPage\">"));
            p.Controls.Add(this.SelectedPage);
            p.Controls.Add(new LiteralControl("</div><div class=\"HiddenFieldSelectedVarName\">"));
            p.Controls.Add(this.SelectedVarName);
            p.Controls.Add(new LiteralControl("</div><div class=\"HiddenFieldLinkedValue\">"));
            p.Controls.Add(this.SelectedLinkedValue);
            p.Controls.Add(new LiteralControl("</div>"));
            p.Controls.Add(this.SelectedLinkedValue2);
            p.Controls.Add(this.ReturnValue);
            p.Controls.Add(new LiteralControl("<div class=\"popup-Title\">" + global::Resources.Resource.HELPER_WINDOW_POPUP_TITLE + "</div><div class=\"popup-Content\"><div class=\"popup-Description\" style=\"width: 130px;\"><b>"));
            p.Controls.Add(this.DescriptionLabel);
            p.Controls.Add(new LiteralControl("</b></div><div class=\"popup-Right HelperPopUpDropDownPanel\">"));
            p.Controls.Add(this.PopUpDropDown);
            p.Controls.Add(new LiteralControl("</div></div>"));

            IParserAccessor parser = this;
            parser.AddParsedSubObject(this.ContentBlocker);
            parser.AddParsedSubObject(this.PopUpSimple);
        }
    }
}
