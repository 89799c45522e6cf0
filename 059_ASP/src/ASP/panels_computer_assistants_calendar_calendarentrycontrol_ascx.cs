using System;
using System.Diagnostics;
using System.Diagnostics.CodeAnalysis;
using System.Web;
using System.Web.Caching;
using System.Web.Mail;
using System.Web.Profile;
using System.Web.Security;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;

namespace ASP {
    public class panels_computer_assistants_calendar_calendarentrycontrol_ascx : Panels_Computer_Assistants_Calendar_CalendarEntryControl {
        
        private static bool @__intialized;
        
        [DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public panels_computer_assistants_calendar_calendarentrycontrol_ascx() {
            this.AppRelativeVirtualPath = "~/Panels/Computer_Assistants/Calendar/CalendarEntryControl.ascx";
            if ((panels_computer_assistants_calendar_calendarentrycontrol_ascx.@__intialized == false)) {
                panels_computer_assistants_calendar_calendarentrycontrol_ascx.@__intialized = true;
            }
        }
        
        [DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenField1() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            HiddenFieldP1 = @__ctrl;
            @__ctrl.ID = "HiddenFieldP1";
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenField2() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            HiddenFieldP2 = @__ctrl;
            @__ctrl.ID = "HiddenFieldP2";
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenField3() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            HiddenFieldP3 = @__ctrl;
            @__ctrl.ID = "HiddenFieldP3";
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenField4() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            HiddenFieldP4 = @__ctrl;
            @__ctrl.ID = "HiddenFieldP4";
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.HiddenField @__BuildControlHiddenField5() {
            System.Web.UI.WebControls.HiddenField @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.HiddenField();
            HiddenFieldP5 = @__ctrl;
            @__ctrl.ID = "HiddenFieldP5";
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.TextBox @__BuildControlTextBoxDate() {
            System.Web.UI.WebControls.TextBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.TextBox();
            TextBoxDate = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxDate";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(82D, System.Web.UI.WebControls.UnitType.Pixel);
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxHour() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            ListBoxHour = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxHour";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(45D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxMinute() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            ListBoxMinute = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxMinute";
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(45D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private System.Web.UI.WebControls.ListBox @__BuildControlListBoxFunctions() {
            System.Web.UI.WebControls.ListBox @__ctrl;
            @__ctrl = new System.Web.UI.WebControls.ListBox();
            ListBoxFunctions = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ListBoxFunctions";
            @__ctrl.Rows = 1;
            @__ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Single;
            @__ctrl.Width = new System.Web.UI.WebControls.Unit(180D, System.Web.UI.WebControls.UnitType.Pixel);
            @__ctrl.AutoPostBack = true;
            @__ctrl.SelectedIndexChanged += new System.EventHandler(this.ListBoxFunctionsIndexChanged);
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControlButtonParameter() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            ButtonParameter = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonParameter";
            ((global::UserControls_Button)(@__ctrl)).Width = 40;
            ((global::UserControls_Button)(@__ctrl)).Height = 25;
            ((global::UserControls_Button)(@__ctrl)).Text = "Pm";
            ((global::UserControls_Button)(@__ctrl)).TextSize = "Large";
            ((global::UserControls_Button)(@__ctrl)).Tooltip = "Объявление необходимых переменных: Р1 - целое и Р2 - текст";
            @__ctrl.Click += new System.EventHandler(this.ButtonParameterClicked);
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private usercontrols_button_ascx @__BuildControlButtonDelete() {
            usercontrols_button_ascx @__ctrl;
            @__ctrl = new usercontrols_button_ascx();
            ButtonDelete = @__ctrl;
            ((System.Web.UI.UserControl)(@__ctrl)).InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonDelete";
            ((global::UserControls_Button)(@__ctrl)).Width = 30;
            ((global::UserControls_Button)(@__ctrl)).Height = 25;
            ((global::UserControls_Button)(@__ctrl)).Text = "X";
            ((global::UserControls_Button)(@__ctrl)).Color = "Red";
            ((global::UserControls_Button)(@__ctrl)).TextSize = "Large";
            ((global::UserControls_Button)(@__ctrl)).Tooltip = "Удалить запись из планировщика";
            @__ctrl.Click += new System.EventHandler(this.ButtonDeleteClicked);
            return @__ctrl;
        }
        
        [DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private void @__BuildControlTree(panels_computer_assistants_calendar_calendarentrycontrol_ascx @__ctrl) {
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            
            #line 1 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"

#line default
#line hidden
            global::System.Web.UI.WebControls.HiddenField @__ctrl1 = this.@__BuildControlHiddenField1();

#line 1 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"

#line default
#line hidden
            global::System.Web.UI.WebControls.HiddenField @__ctrl2 = this.@__BuildControlHiddenField2();

#line 1 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"

#line default
#line hidden
            global::System.Web.UI.WebControls.HiddenField @__ctrl3 = this.@__BuildControlHiddenField3();

#line 1 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"

#line default
#line hidden
            global::System.Web.UI.WebControls.HiddenField @__ctrl4 = this.@__BuildControlHiddenField4();

#line 1 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"

#line default
#line hidden
            global::System.Web.UI.WebControls.HiddenField @__ctrl5 = this.@__BuildControlHiddenField5();

#line 1 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"

#line default
#line hidden
            global::System.Web.UI.WebControls.TextBox @__ctrl6 = this.@__BuildControlTextBoxDate();

#line 1 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"

#line default
#line hidden
            global::System.Web.UI.WebControls.ListBox @__ctrl7 = this.@__BuildControlListBoxHour();

#line 1 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"

#line default
#line hidden
            global::System.Web.UI.WebControls.ListBox @__ctrl8 = this.@__BuildControlListBoxMinute();

#line 1 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"

#line default
#line hidden
            global::System.Web.UI.WebControls.ListBox @__ctrl9 = this.@__BuildControlListBoxFunctions();

#line 1 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"

#line default
#line hidden
            global::ASP.usercontrols_button_ascx @__ctrl10 = this.@__BuildControlButtonParameter();

#line 1 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"

#line default
#line hidden
            global::ASP.usercontrols_button_ascx @__ctrl11 = this.@__BuildControlButtonDelete();
            
            #line 1 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<!--Hidden fields-->\r\n"));
            
            #line default
            #line hidden
            
            #line 8 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(@__ctrl1);
            
            #line default
            #line hidden
            
            #line 8 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            
            #line default
            #line hidden
            
            #line 9 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(@__ctrl2);
            
            #line default
            #line hidden
            
            #line 9 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            
            #line default
            #line hidden
            
            #line 10 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(@__ctrl3);
            
            #line default
            #line hidden
            
            #line 10 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            
            #line default
            #line hidden
            
            #line 11 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(@__ctrl4);
            
            #line default
            #line hidden
            
            #line 11 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n"));
            
            #line default
            #line hidden
            
            #line 12 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(@__ctrl5);
            
            #line default
            #line hidden
            
            #line 13 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n\r\n<table>\r\n    <tr>\r\n        <td>\r\n            Date:\r\n        </td>\r\n        <td>\r\n            "));
            
            #line default
            #line hidden
            
            #line 21 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(@__ctrl6);
            
            #line default
            #line hidden
            
            #line 21 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </td>\r\n    </tr>\r\n    <tr>\r\n        <td>\r\n            Hour:\r\n        </td>\r\n        <td>\r\n            "));
            
            #line default
            #line hidden
            
            #line 28 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(@__ctrl7);
            
            #line default
            #line hidden
            
            #line 28 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </td>\r\n    </tr>\r\n    <tr>\r\n        <td>\r\n            Minute:\r\n        </td>\r\n        <td>\r\n            "));
            
            #line default
            #line hidden
            
            #line 36 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(@__ctrl8);
            
            #line default
            #line hidden
            
            #line 36 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </td>\r\n    </tr>\r\n    <tr>\r\n        <td>\r\n            Function:\r\n        </td>\r\n        <td>\r\n            "));
            
            #line default
            #line hidden
            
            #line 44 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(@__ctrl9);
            
            #line default
            #line hidden
            
            #line 44 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </td>\r\n    </tr>\r\n    <tr>\r\n        <td>\r\n        </td>\r\n        <td>\r\n            "));
            
            #line default
            #line hidden
            
            #line 53 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(@__ctrl10);
            
            #line default
            #line hidden
            
            #line 53 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n            "));
            
            #line default
            #line hidden
            
            #line 54 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(@__ctrl11);
            
            #line default
            #line hidden
            
            #line 59 "..\Panels\Computer_Assistants\Calendar\CalendarEntryControl.ascx"
            @__parser.AddParsedSubObject(new System.Web.UI.LiteralControl("\r\n        </td>\r\n    </tr>\r\n</table>"));
            
            #line default
            #line hidden
        }
        
        [DebuggerNonUserCode()]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        protected override void FrameworkInitialize() {
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
        }
    }
}
