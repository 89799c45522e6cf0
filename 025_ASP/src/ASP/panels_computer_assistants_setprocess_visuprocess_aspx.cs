/*
 * Shows one process as a left-to-right chain of step controls, for the process named by the
 * "Process" query-string value. Page_Init checks the right, loads the process and fills
 * PlaceHolderVisiElements with one ProcessStepVisuControl per step in SortStepsByNext order. Each
 * control gets its neighbours' names and flags that mark the process's current step. A loop-back
 * marker is appended when the process repeats. The ASP-namespace subclass builds the page's
 * control tree: title, back and refresh buttons, a hidden configure button triggered by a div, the
 * step placeholder inside an UpdatePanel, and a Timer that posts back every five seconds.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Controls.Processes;



/// <summary>
/// Code-behind for the process view; the derived class in the ASP namespace assigns the protected
/// control fields below before Page_Init uses them.
/// </summary>
public class Panels_Computer_Assistants_SetProcess_VisuProcess : Visi2PageBase, System.Web.SessionState.IRequiresSessionState
{
    protected Label ProcessTitle;
    protected ASP.usercontrols_button_ascx BackButton;
    protected ASP.usercontrols_button_ascx ButtonUpdate;
    protected System.Web.UI.WebControls.Button newEditButtonClick;
    protected Panel EditPanel;
    protected PlaceHolder PlaceHolderVisiElements;
    protected UpdatePanel UpdatePanelAutoPostBack;
    protected Panel MainVisuPanel;
    protected System.Web.UI.Timer TimerAutoPostBack;
    protected UpdatePanel UpdatePanelAutoPostBackTimer;

    /// <summary>
    /// Set in Page_Init on every request, including postbacks. The click handlers run later in the
    /// same request, so they can rely on it.
    /// </summary>
    public HBProcess Process;

    /// <summary>
    /// Casts the context profile to DefaultProfile on each access; nothing is cached.
    /// </summary>
    protected System.Web.Profile.DefaultProfile Profile
    {
        get
        {
            return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
        }
    }

    /// <summary>
    /// Casts the current application instance to the application's global_asax type on each access.
    /// </summary>
    protected ASP.global_asax ApplicationInstance
    {
        get
        {
            return ((ASP.global_asax)(this.Context.ApplicationInstance));
        }
    }

    /// <summary>
    /// Builds the whole step chain during Init on every request, postbacks included. The
    /// dynamically loaded controls therefore exist again before view state and postback events are
    /// processed.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        // The rights check runs before the query string is read or any process data is touched.
        SecurityHelper.CheckRight("CallFunction_Prozesse", null);

        // The process name comes straight from the "Process" query-string value, and the page
        // title shows its DisplayName.
        Process = HBProcess.FindByName(Request.QueryString["Process"], "");
        ProcessTitle.Text = Process.DisplayName;

        // controlid is the position of the step being rendered and indexes nextSteps. prevStep
        // starts as "*", which the first control receives as its PreviousWas value.
        int controlid = 0;
        var prevStep = "*";

        // A process with no steps still gets one control, with a null step and number -1, so the
        // chain is not blank. The loop below then adds nothing, and lastStep stays null.
        if (!Process.FindAllSteps().Any())
        {
            var controlTemp = (Panels_Computer_Assistants_SetProcess_ProcessStepVisuControl)LoadControl("ProcessStepVisuControl.ascx");

            controlTemp.PreviousWas = "*";
            controlTemp.ProcessStep = null;
            controlTemp.IamNumber = -1;
            PlaceHolderVisiElements.Controls.Add(controlTemp);
        }

        // Collects the step names in the same order as the loop below, so index controlid + 1
        // gives the name of the step that follows the current one. The pairing relies on both
        // SortStepsByNext calls returning the same order.
        var nextSteps = new List<string>();

        foreach (var step in Process.SortStepsByNext())
        {
            nextSteps.Add(step.EntryName);
        }

        {
            // Remembers the final step of the loop, because the loop-back marker after it shows
            // that step's NextStep.
            HBProcessStep lastStep = null;

            foreach (var step in Process.SortStepsByNext())
            {
                var control = (Panels_Computer_Assistants_SetProcess_ProcessStepVisuControl)LoadControl("ProcessStepVisuControl.ascx");
                control.PreviousWas = prevStep;
                control.ProcessStep = step;
                control.IamNumber = controlid;
                // All three flags are false when ActStep is null, empty or whitespace. Otherwise
                // they mark the running step, the step whose PrevStep is the running one, and the
                // step whose Timeout_Step is the running one.
                control.IsActStep = !String.IsNullOrWhiteSpace(Process.ActStep) && Process.ActStep == step.EntryName;
                control.IsPrevActStep = !String.IsNullOrWhiteSpace(Process.ActStep) && Process.ActStep == step.PrevStep;
                control.IsTimeOutActStep = !String.IsNullOrWhiteSpace(Process.ActStep) && Process.ActStep == step.Timeout_Step;

                // Both branches assign the following entry from nextSteps, whether or not it
                // matches this step's NextStep. With steps A, B, C sorted in that order, A gets
                // "B" and B gets "C". C is last (Count 3 is not greater than 3), so its NextIs is
                // left untouched.
                if (nextSteps.Count > controlid + 1 && nextSteps[controlid + 1] != null && String.Equals(step.NextStep, nextSteps[controlid + 1], StringComparison.CurrentCultureIgnoreCase))
                {
                    control.NextIs = nextSteps[controlid + 1];
                }
                else if (nextSteps.Count > controlid + 1 && nextSteps[controlid + 1] != null && !String.Equals(step.NextStep, nextSteps[controlid + 1], StringComparison.CurrentCultureIgnoreCase))
                {
                    control.NextIs = nextSteps[controlid + 1];
                }

                // Controls are added in chain order, so the page renders them in that order.
                PlaceHolderVisiElements.Controls.Add(control);
                controlid++;

                // The name of this step becomes the PreviousWas value of the next control. In the
                // A, B, C example, B receives "A" and C receives "B".
                prevStep = step.EntryName;

                lastStep = step;
            }

            // Am Ende der Kette ist noch eine Rückgabe
            {
                // The marker is only built for looping processes. It consists of an optional
                // target-name panel, an endless-loop icon and a "back to" label, all floated left
                // so they sit in one row after the last step.
                if (Process.IsInfiniteLoop)
                {
                    var backToName = new Label();
                    backToName.ForeColor = System.Drawing.Color.White;

                    // With no steps, the target panel is skipped and backToName keeps its default
                    // text, so only the icon and an empty label appear.
                    if (lastStep != null)
                    {
                        var linkedPanelBefore = new Panel();
                        linkedPanelBefore.Attributes["style"] = "margin-left:220px;margin-top:10px;float:left; width:150px;text-align:right;margin-bottom:25px;";

                        var linkedLabelBefore = new Label();
                        linkedLabelBefore.ForeColor = System.Drawing.Color.White;
                        linkedLabelBefore.Text = lastStep.NextStep;

                        linkedPanelBefore.Controls.Add(linkedLabelBefore);
                        // Builds the label from the BACK_TO resource text, a space and the last
                        // step's NextStep, that is, the step the loop returns to.
                        backToName.Text = Resources.Resource.BACK_TO + " " + lastStep.NextStep;

                        PlaceHolderVisiElements.Controls.Add(linkedPanelBefore);
                    }

                    var iconForInfinite = new Panel();
                    iconForInfinite.Attributes["style"] = "margin-left:30px;margin-right:20px;float:left;font-size: 26px;text-align:center;";
                    iconForInfinite.CssClass = "tmi-endless";

                    var backToNameP = new Panel();
                    backToNameP.Attributes["style"] = "margin-left:10px;float:left; width:300px;margin-top:10px;";
                    backToNameP.Controls.Add(backToName);

                    PlaceHolderVisiElements.Controls.Add(iconForInfinite);
                    PlaceHolderVisiElements.Controls.Add(backToNameP);
                }
            }
        }
    }

    protected void ConfigButton_OnClick(object sender, EventArgs e)
    {
        // Passes the process name to ConfigProcess.aspx, plus a BackAds address pointing back to
        // this view of the same process.
        Response.Redirect("ConfigProcess.aspx?Process=" + Process.EntryName + "&BackAds=VisuProcess.aspx?Process=" + Process.EntryName);
    }

    /// <summary>
    /// Returns to the process overview page.
    /// </summary>
    protected void BackButton_OnClick(object sender, EventArgs e)
    {
        Response.Redirect("Processes.aspx");
    }

    protected void Timer_Tick(object sender, EventArgs e)
    {
    }

    protected void UpdateProcessButton_OnClick(object sender, EventArgs e)
    {
        // Redirects to the same URL. The browser then issues a fresh GET, and Page_Init rebuilds
        // the chain from current process data without any postback state.
        Response.Redirect(Request.RawUrl);
    }
}

namespace ASP {
    /// <summary>
    /// panels_computer_assistants_setprocess_visuprocess_aspx 的派生类。
    /// </summary>
    /// <remarks>
    /// 此类提供类的命名空间替代。
    /// </remarks>
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    public class panels_computer_assistants_setprocess_visuprocess_aspx : Panels_Computer_Assistants_SetProcess_VisuProcess, System.Web.IHttpHandler {
        
        /// <summary>
        /// 类的静态初始化。
        /// </summary>
        private static bool __initialized;
        
        /// <summary>
        /// StringResource 的单一全局实例。
        /// </summary>
        private static object __stringResource;

        /// <summary>
        /// Wrapped file-dependency list, built once by the first instance and added to each later
        /// instance in FrameworkInitialize.
        /// </summary>
        private static object __fileDependencies;

        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型的初始化。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public panels_computer_assistants_setprocess_visuprocess_aspx() {
            // Only the first instance fills the shared static fields. Later instances see
            // __initialized true and reuse the stored string resource and dependency list.
            string[] dependencies;
            this.AppRelativeVirtualPath = "~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx";
            if ((global::ASP.panels_computer_assistants_setprocess_visuprocess_aspx.__initialized == false)) {
                global::ASP.panels_computer_assistants_setprocess_visuprocess_aspx.__stringResource = this.ReadStringResource();
                dependencies = new string[10];
                dependencies[0] = "~/MasterPages/Bootstrap.master.cs";
                dependencies[1] = "~/UserControls/Button.ascx.cs";
                dependencies[2] = "~/UserControls/Button.ascx";
                dependencies[3] = "~/Panels/Computer/Assistants/SetProcess/PopUpLinkProcessStep.ascx";
                dependencies[4] = "~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx.cs";
                dependencies[5] = "~/Panels/Computer/Assistants/SetProcess/ProcessStepVisuControl.ascx";
                dependencies[6] = "~/Panels/Computer/Assistants/SetProcess/PopUpLinkProcessStep.ascx.cs";
                dependencies[7] = "~/MasterPages/Bootstrap.master";
                dependencies[8] = "~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx";
                dependencies[9] = "~/Panels/Computer/Assistants/SetProcess/ProcessStepVisuControl.ascx.cs";
                global::ASP.panels_computer_assistants_setprocess_visuprocess_aspx.__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                global::ASP.panels_computer_assistants_setprocess_visuprocess_aspx.__initialized = true;
            }
        }

        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型中的 Content1 构建
        /// 控制结构。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlContent1(global::System.Web.UI.Control __ctrl) {
            // Content1 has no child controls; it is rendered only through __RenderContent1.
            __ctrl.SetRenderMethodDelegate(new global::System.Web.UI.RenderMethod(this.__RenderContent1));
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源中的 Content1 类型的呈现。
        /// </summary>
        private void __RenderContent1(global::System.Web.UI.HtmlTextWriter __w, global::System.Web.UI.Control parameterContainer) {
            // Writes a stylesheet link into the master's "head" area. ResolveUrl turns the
            // app-relative "~" path into a path the browser can use.
            __w.Write("\r\n    <link rel=\"stylesheet\" type=\"text/css\" href=\"");
            __w.Write(global::System.Convert.ToString(this.Page.ResolveUrl("~/css/altavio-processes.css?rev16382")));
            __w.Write("\"/>\r\n");
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型中的 ProcessTitle 控件
        /// 的构建过程。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Label __BuildControlProcessTitle() {
            global::System.Web.UI.WebControls.Label @__ctrl;
            // Every control builder follows the same pattern. When
            // WebObjectActivatorStandIn.WebObjectActivator is set, the control comes from its
            // GetService; otherwise it is constructed directly.
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Label)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Label))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Label();
            }
            // Assigning the field here lets the code-behind, for example Page_Init setting
            // ProcessTitle.Text, reach this control.
            this.ProcessTitle = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "ProcessTitle";
            return @__ctrl;
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型中的 BackButton 控
        /// 件的构建过程。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlBackButton() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.BackButton = @__ctrl;
            // User controls are attached to the page with InitializeAsUserControl instead of a
            // TemplateControl assignment.
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "BackButton";
            @__ctrl.Symbol = "tmi-arrow-left";
            @__ctrl.Width = ((int)(45));
            @__ctrl.Height = ((int)(45));
            // The tooltip is read from the global "Resource" file in the current culture.
            @__ctrl.Tooltip = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_BUTTON_BACK_TO_OVERVIEW"), global::System.Globalization.CultureInfo.CurrentCulture);
            // Clicking this button runs BackButton_OnClick, which redirects to Processes.aspx.
            @__ctrl.Click += new global::System.EventHandler(this.BackButton_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型中的 ButtonUpdate
        /// 控件的构建过程。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::ASP.usercontrols_button_ascx __BuildControlButtonUpdate() {
            global::ASP.usercontrols_button_ascx @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::ASP.usercontrols_button_ascx)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::ASP.usercontrols_button_ascx))));
            }
            else {
                @__ctrl = new global::ASP.usercontrols_button_ascx();
            }
            this.ButtonUpdate = @__ctrl;
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "ButtonUpdate";
            @__ctrl.Symbol = "tmi-refresh";
            @__ctrl.Width = ((int)(45));
            @__ctrl.Height = ((int)(45));
            @__ctrl.Tooltip = global::System.Convert.ToString(base.GetGlobalResourceObject("Resource", "CONFIG_BUTTON_UPDATE_TOOLTIP"), global::System.Globalization.CultureInfo.CurrentCulture);
            // Clicking this button runs UpdateProcessButton_OnClick, which reloads the current
            // URL.
            @__ctrl.Click += new global::System.EventHandler(this.UpdateProcessButton_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型中的
        /// newEditButtonClick 控件的构建过程。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Button __BuildControlnewEditButtonClick() {
            global::System.Web.UI.WebControls.Button @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Button)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Button))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Button();
            }
            this.newEditButtonClick = @__ctrl;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "newEditButtonClick";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "display: none");
            // A click on this button runs ConfigButton_OnClick, which opens the configuration
            // page.
            @__ctrl.Click += new global::System.EventHandler(this.ConfigButton_OnClick);
            return @__ctrl;
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型中的 EditPanel 控
        /// 件的构建过程。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlEditPanel() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.EditPanel = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "EditPanel";
            // The hidden button is the first parsed child of EditPanel. __RenderEditPanel depends
            // on that, because it renders Controls[0].
            global::System.Web.UI.WebControls.Button __ctrl1 = this.__BuildControlnewEditButtonClick();
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(__ctrl1);
            // A render delegate replaces default child rendering, so the hidden button and the
            // clickable div are emitted in the order __RenderEditPanel writes them.
            @__ctrl.SetRenderMethodDelegate(new global::System.Web.UI.RenderMethod(this.__RenderEditPanel));
            return @__ctrl;
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源中的 EditPanel 类型的呈现。
        /// </summary>
        private void __RenderEditPanel(global::System.Web.UI.HtmlTextWriter __w, global::System.Web.UI.Control parameterContainer) {
            __w.Write("\r\n                ");
            // Renders the hidden configure button first; it must remain at index 0 of the
            // container's children.
            parameterContainer.Controls[0].RenderControl(__w);
            // The visible div forwards its onclick to the hidden button by ClientID. Clicking the
            // div therefore posts back as if that button was pressed.
            __w.Write("\r\n                <div class=\"NewEditButton\" onclick=\"document.getElementById(\'");
            __w.Write(((string)(this.newEditButtonClick.ClientID)));
            __w.Write("\').click()\"></div>\r\n            ");
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型中的
        /// PlaceHolderVisiElements 控件的构建过程。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.PlaceHolder __BuildControlPlaceHolderVisiElements() {
            global::System.Web.UI.WebControls.PlaceHolder @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.PlaceHolder)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.PlaceHolder))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.PlaceHolder();
            }
            this.PlaceHolderVisiElements = @__ctrl;
            @__ctrl.TemplateControl = this;
            // This is the placeholder that Page_Init fills with step controls and loop-back
            // panels.
            @__ctrl.ID = "PlaceHolderVisiElements";
            return @__ctrl;
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型中的 Control2 构
        /// 建控制结构。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control2(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                "));
            // The placeholder sits inside the UpdatePanelAutoPostBack template, between two
            // literal whitespace blocks.
            global::System.Web.UI.WebControls.PlaceHolder __ctrl1 = this.__BuildControlPlaceHolderVisiElements();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n                 \r\n            "));
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型中的
        /// UpdatePanelAutoPostBack 控件的构建过程。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControlUpdatePanelAutoPostBack() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelAutoPostBack = @__ctrl;
            // The content template builds the placeholder when the UpdatePanel instantiates it.
            @__ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control2));
            @__ctrl.ID = "UpdatePanelAutoPostBack";
            // In Conditional mode this panel refreshes on a partial postback only when a postback
            // from inside it, one of its triggers, or an explicit Update call asks for it.
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型中的
        /// MainVisuPanel 控件的构建过程。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.Panel __BuildControlMainVisuPanel() {
            global::System.Web.UI.WebControls.Panel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.WebControls.Panel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.WebControls.Panel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.WebControls.Panel();
            }
            this.MainVisuPanel = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "MainVisuPanel";
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("style", "min-width: 860px;");
            @__ctrl.CssClass = "noselect";
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
            // The main panel wraps the UpdatePanel, which in turn holds the step placeholder.
            global::System.Web.UI.UpdatePanel __ctrl1 = this.__BuildControlUpdatePanelAutoPostBack();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n    "));
            return @__ctrl;
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型中的
        /// TimerAutoPostBack 控件的构建过程。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.Timer __BuildControlTimerAutoPostBack() {
            global::System.Web.UI.Timer @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.Timer)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.Timer))));
            }
            else {
                @__ctrl = new global::System.Web.UI.Timer();
            }
            this.TimerAutoPostBack = @__ctrl;
            @__ctrl.TemplateControl = this;
            @__ctrl.ID = "TimerAutoPostBack";
            // The interval is 5000 milliseconds, so while enabled the timer posts back every five
            // seconds.
            @__ctrl.Interval = ((int)(5000));
            @__ctrl.Enabled = true;
            // Each tick raises Timer_Tick on the code-behind.
            @__ctrl.Tick += new global::System.EventHandler<System.EventArgs>(this.Timer_Tick);
            return @__ctrl;
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型中的 Control3 构
        /// 建控制结构。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control3(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            "));
            // The timer lives in its own UpdatePanel, separate from the one holding the steps.
            global::System.Web.UI.Timer __ctrl1 = this.__BuildControlTimerAutoPostBack();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n        "));
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型中的
        /// UpdatePanelAutoPostBackTimer 控件的构建过程。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.UpdatePanel __BuildControlUpdatePanelAutoPostBackTimer() {
            global::System.Web.UI.UpdatePanel @__ctrl;
            if ((global::WebObjectActivatorStandIn.WebObjectActivator != null)) {
                @__ctrl = ((global::System.Web.UI.UpdatePanel)(global::WebObjectActivatorStandIn.WebObjectActivator.GetService(typeof(global::System.Web.UI.UpdatePanel))));
            }
            else {
                @__ctrl = new global::System.Web.UI.UpdatePanel();
            }
            this.UpdatePanelAutoPostBackTimer = @__ctrl;
            @__ctrl.TemplateControl = this;
            // As with the steps panel, the content is built from a template and the update mode is
            // Conditional.
            @__ctrl.ContentTemplate = new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControl__control3));
            @__ctrl.ID = "UpdatePanelAutoPostBackTimer";
            @__ctrl.UpdateMode = System.Web.UI.UpdatePanelUpdateMode.Conditional;
            return @__ctrl;
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型中的 Content2 构
        /// 建控制结构。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlContent2(global::System.Web.UI.Control __ctrl) {
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            // Content2 fills the master's "ContentPlaceHolder". It lays out the title header, a
            // fixed top-right bar with the back, refresh and edit controls, the main visualisation
            // panel and the timer panel, in that order.
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n    <div style=\"height: 100px; width: 100%\">\r\n        <div style=\"float: left; margin-left: 5px;\">\r\n            <h3>\r\n                "));
            global::System.Web.UI.WebControls.Label __ctrl1 = this.__BuildControlProcessTitle();
            __parser.AddParsedSubObject(__ctrl1);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </h3>\r\n        </div>\r\n\r\n\r\n        <div style=\"position: fixed; top: 5px; right: 45px; z-index: 160\">\r\n            \r\n            <div style=\"margin-right: 40px;float: right;\">\r\n                "));
            global::ASP.usercontrols_button_ascx __ctrl2 = this.__BuildControlBackButton();
            __parser.AddParsedSubObject(__ctrl2);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n             <div style=\"margin-right: 10px; float: right;\">\r\n                "));
            global::ASP.usercontrols_button_ascx __ctrl3 = this.__BuildControlButtonUpdate();
            __parser.AddParsedSubObject(__ctrl3);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n            </div>\r\n            \r\n            "));
            global::System.Web.UI.WebControls.Panel __ctrl4 = this.__BuildControlEditPanel();
            __parser.AddParsedSubObject(__ctrl4);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n        </div>\r\n\r\n    </div>\r\n\r\n\r\n    "));
            global::System.Web.UI.WebControls.Panel __ctrl5 = this.__BuildControlMainVisuPanel();
            __parser.AddParsedSubObject(__ctrl5);
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n    "));
            global::System.Web.UI.UpdatePanel __ctrl6 = this.__BuildControlUpdatePanelAutoPostBackTimer();
            __parser.AddParsedSubObject(__ctrl6);
            // The trailing markup is taken from the string resource set in FrameworkInitialize, so
            // SetStringResourcePointer must run before this content is built.
            __parser.AddParsedSubObject(this.CreateResourceBasedLiteralControl(0, 1294, true));
        }
        
        /// <summary>
        /// <c>~/Panels/Computer/Assistants/SetProcess/VisuProcess.aspx</c> 资源的自动生成类类型中的
        /// BuildControlTree 方法的实现。
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(panels_computer_assistants_setprocess_visuprocess_aspx __ctrl) {
            // The master page file and MaintainScrollPositionOnPostBack are set before content
            // templates are registered, and scroll position is kept across the timer and button
            // postbacks.
            __ctrl.MasterPageFile = "~/MasterPages/Bootstrap.master";
            __ctrl.MaintainScrollPositionOnPostBack = true;
            this.InitializeCulture();
            // Registers Content1 for the master's "head" placeholder and Content2 for its
            // "ContentPlaceHolder".
            this.AddContentTemplate("head", new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControlContent1)));
            this.AddContentTemplate("ContentPlaceHolder", new global::System.Web.UI.CompiledTemplateBuilder(new global::System.Web.UI.BuildTemplateMethod(this.__BuildControlContent2)));
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(__ctrl));
            __parser.AddParsedSubObject(new global::System.Web.UI.LiteralControl("\r\n\r\n\r\n"));
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize() {
            // The string resource pointer is set before the control tree is built, because
            // resource-based literals read from it. File dependencies are added after the tree
            // exists.
            base.FrameworkInitialize();
            this.SetStringResourcePointer(global::ASP.panels_computer_assistants_setprocess_visuprocess_aspx.__stringResource, 0);
            this.__BuildControlTree(this);
            this.AddWrappedFileDependencies( global::ASP.panels_computer_assistants_setprocess_visuprocess_aspx.__fileDependencies);
            // ValidateInput turns on request validation, which applies when request collections
            // such as the query string are read later.
            this.Request.ValidateInput();
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return 276588238;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(global::System.Web.HttpContext context) {
            // Hands the request to the base page pipeline unchanged.
            base.ProcessRequest(context);
        }
    }
}
