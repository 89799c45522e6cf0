/*
 * Wraps a chart area and a time-span slider in a user control that drives the drawing from the
 * server by registering startup JavaScript. The page sets the data through the properties or
 * passes it straight in, then calls a Draw method, which emits a call to a client-side drawing
 * function on the element 'chartArea'. Page_Init adds the required script files and subscribes to
 * the slider's click event. A click stores the selection in a hidden field, can trigger an
 * asynchronous postback of the update panel, and is then forwarded to AnimatedSliderEvent.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;


public partial class UserControls_GraphControl : System.Web.UI.UserControl
{
    protected global::System.Web.UI.WebControls.HiddenField HiddenSelectedTimeFrame;

    protected global::System.Web.UI.WebControls.Label LabelX;

    protected global::System.Web.UI.WebControls.Label LabelY;

    protected global::System.Web.UI.UpdatePanel GraphUpdatePanel;

    protected global::ASP.usercontrols_animatedlistelements_ascx AnimatedSelectTimeSpan;

    protected global::System.Web.UI.WebControls.Panel AnimatedPanel;

    protected global::System.Web.UI.HtmlControls.HtmlImage AniamtedLoading;

    /// <summary>
    /// Reads and writes the current selection of the embedded slider, so the slider control, not
    /// this class, holds the state.
    /// </summary>
    public string AnimatedSelectedTimeFrame
    {
        get { return ((UserControls_AnimatedListElements)AnimatedSelectTimeSpan).GetSelectedElement(); }
        set { ((UserControls_AnimatedListElements)AnimatedSelectTimeSpan).SetSelected(value); }
    }

    public Panel AnimatedListPanel
    {
        get { return this.AnimatedPanel; }
    }

    public List<UserControls_AnimatedListElements.ControlELement> SliderElements
    {
        set { ((UserControls_AnimatedListElements)AnimatedSelectTimeSpan).Elements = value; }
    }

    /// <summary>
    /// Raised after each slider click has been handled here, with the slider as sender.
    /// </summary>
    public System.EventHandler AnimatedSliderEvent;

    public UpdatePanel GetUpdatePanel()
    {
        return this.GraphUpdatePanel;
    }

    public string SetSelectedSliderElement
    {
        set { ((UserControls_AnimatedListElements)AnimatedSelectTimeSpan).SetSelected(value); }
    }

    public string MainSliderPanelID
    {
        get { return ((UserControls_AnimatedListElements)AnimatedSelectTimeSpan).MainPanelClientID(); }
    }

    public string LabelXText
    {
        get { return LabelX.Text; }
        set { LabelX.Text = value; }
    }

    public string LabelYText
    {
        get { return LabelY.Text; }
        set { LabelY.Text = value; }
    }

    public string Unit { get; set; }
    public string Values { set; get; }
    public string Min { set; get; }
    public string Max { set; get; }

    public bool DoPostback { set; get; }

    /// <summary>
    /// Escapes a value for use inside the single-quoted JavaScript literals built below, so quotes
    /// or line breaks in data cannot end the string early.
    /// </summary>
    private static string JsString(string value)
    {
        return HttpUtility.JavaScriptStringEncode(value);
    }

    public void DrawArea()
    {
        // Uses the key "CreateGraphArea", as do DrawLine and DrawBar; the script manager keeps
        // only the first script registered under a type and key in a request, so only one of these
        // draws per request.
        ScriptManager.RegisterStartupScript(Page, this.GetType(), "CreateGraphArea", "drawArea('chartArea','" + JsString(Values) + "','','" + JsString(Unit) + "');", true);
    }

    public void ShowTimeSpanSelecter()
    {
        AnimatedPanel.Attributes["style"] = "visibility:visible;";
        // Makes the panel visible before the client script initialises the slider inside it.
        ScriptManager.RegisterStartupScript(Page, Page.GetType(), "initAnimate",
                                    "InitAnimatedList('" + MainSliderPanelID + "',true,false);", true);
    }
    public void ReInitTimeSpanSelector()
    {
        ScriptManager.RegisterStartupScript(Page, Page.GetType(), "ReinitAnimate",
                                   "InitAnimatedList('" + MainSliderPanelID + "',true,false);", true);
    }

    public void HideTimeSpanSelector()
    {
        AnimatedPanel.Attributes["style"] = "visibility:hidden;";
    }

    protected void Page_Load(object sender, EventArgs e)
    {
    }

    public void DrawArea(string values, string unit)
    {
        // Uses its own key, so it can appear in the same request as the other Draw calls; it also
        // shows the slider panel on the server and through the style.
        ScriptManager.RegisterStartupScript(Page, this.GetType(), "CreateAndDrawGraphArea", "drawArea('chartArea','" + JsString(values) + "','','" + JsString(unit) + "');", true);
        AnimatedPanel.Visible = true;
        AnimatedListPanel.Attributes["style"] = "visibility:visible;";
    }

    public void DrawLine()
    {
        ScriptManager.RegisterStartupScript(Page, this.GetType(), "CreateGraphArea", "drawLine('chartArea','" + JsString(Values) + "','','" + JsString(Unit) + "');", true);
    }

    /// <summary>
    /// Draw a line with the given values and a specified min and max value for label y
    /// </summary>
    /// <param name="values"></param>
    /// <param name="unit"></param>
    /// <param name="min"> if this parameter is not set, the min is taken from the values</param>
    /// <param name="max"> if this parameter is not set, the max is taken from the values</param>
    public void DrawLine(string values, string unit, string min="", string max="")
    {
        // Only min is checked: when it is blank, max is ignored as well and the script lets the
        // client take both limits from the values.
        if (string.IsNullOrWhiteSpace(min))
        {
            // The 10 ms timeout defers the drawing until the current script run has finished.
            ScriptManager.RegisterStartupScript(Page, this.GetType(), "CreateGraphArea", "setTimeout(function(){drawLine('chartArea','" + JsString(values) + "','','" + JsString(unit) + "');},10);", true);
        }
        else
        {
            ScriptManager.RegisterStartupScript(Page, this.GetType(), "CreateGraphArea", "setTimeout(function(){drawLine('chartArea','" + JsString(values) + "','','" + JsString(unit) + "','" + JsString(min) + "','" + JsString(max) + "');},10);", true);
        }
    }

    public void DrawBar()
    {
        ScriptManager.RegisterStartupScript(Page, this.GetType(), "CreateGraphArea", "drawBar('chartArea','" + JsString(Values) + "','','" + JsString(Unit) + "');", true);
    }

    public void DrawBar(string values, string unit)
    {
        ScriptManager.RegisterStartupScript(Page, this.GetType(), "CreateGraphArea", "drawBar('chartArea','" + JsString(values) + "','','" + JsString(unit) + "');", true);
    }

    private void AddScriptReferences()
    {
        var cs = ScriptManager.GetCurrent(Page);
        // Without a ScriptManager on the page no scripts are added.
        if (cs != null)
        {
            ScriptReference dateFormat = new ScriptReference("~/scripts/date.format.js?rev16382");
            // Each reference is added only if the collection does not already report it, so
            // several instances of this control on one page do not add duplicates.
            if (!cs.Scripts.Contains(dateFormat))
                cs.Scripts.Add(dateFormat);

            ScriptReference raphael = new ScriptReference("~/scripts/graph/raphael-min.js?rev16382");
            if (!cs.Scripts.Contains(raphael))
                cs.Scripts.Add(raphael);

            ScriptReference morris = new ScriptReference("~/scripts/graph/morris.js?rev16382");
            if (!cs.Scripts.Contains(morris))
                cs.Scripts.Add(morris);

            ScriptReference graph = new ScriptReference("~/scripts/altavio-graph.js?rev16382");
            if (!cs.Scripts.Contains(graph))
                cs.Scripts.Add(graph);

            ScriptReference resGen = new ScriptReference("~/scripts/altavio-javaResourceGenerator.js?rev16382");
            if (!cs.Scripts.Contains(resGen))
                cs.Scripts.Add(resGen);
        }
    }

    public void UpdateSize()
    {
        ScriptManager.RegisterStartupScript(Page, this.GetType(), "ResizeGraphArea", "AdjustSizes();", true);
    }

    protected void Page_Init(object sender, EventArgs e)
    {
        // Runs in Init so the references are in place before the script manager renders them.
        AddScriptReferences();
        ((UserControls_AnimatedListElements)AnimatedSelectTimeSpan).ElementClicked += new System.EventHandler(AnimatedListElementClicked);
    }

    private void AnimatedListElementClicked(object sender, System.EventArgs eventArgs)
    {
        // The hidden field is updated only when the sender really is the slider control.
        if (sender is UserControls_AnimatedListElements)
        {
            UserControls_AnimatedListElements animated = (UserControls_AnimatedListElements)sender;
            HiddenSelectedTimeFrame.Value = animated.GetSelectedElement();
        }

        if (DoPostback)
        {
            //Show the animation
            ScriptManager.RegisterStartupScript(Page, Page.GetType(), "animateLoading", "showAnimation();", true);
            // Posts back with the update panel as target, so only that panel refreshes
            // asynchronously.
            ScriptManager.RegisterStartupScript(Page, Page.GetType(), "update", "__doPostBack(\"" + GetUpdatePanel().UniqueID + "\", \"\");", true);
            GetUpdatePanel().Update();
        }
        if (AnimatedSliderEvent != null)
        {
            AnimatedSliderEvent.Invoke(sender, eventArgs);
        }
    }

    /// <summary>
    /// Reads the first run of digits as the amount and the first letter as the unit: "15m" gives 15
    /// minutes, "2h" gives 2 hours, "3t" gives 3 days, "2j" gives 730 days. Any other letter, or
    /// none, gives 1 hour; a value without digits makes int.Parse throw.
    /// </summary>
    public TimeSpan GetTimeSpanFromValue(string value)
    {
        int amount = int.Parse(Regex.Match(value, @"\d+").Value);
        switch (Regex.Match(value, @"[A-Za-z]").Value.ToLower())
        {
            case "m":
                return new TimeSpan(0, amount, 0);
            case "h":
                return new TimeSpan(amount, 0, 0);
            case "t":
                return new TimeSpan(amount, 0, 0, 0);
            case "j":
                return new TimeSpan(amount * 365, 0, 0, 0);
        }
        return new TimeSpan(1, 0, 0);
    }

    static DateTime RoundUp(DateTime dt, TimeSpan d)
    {
        // Rounds up to the next multiple of d: ticks 25 with d of 10 give (25 + 9) / 10 * 10 = 30,
        // while 30 stays 30. A zero span makes the division throw.
        return new DateTime((dt.Ticks + d.Ticks - 1) / d.Ticks * d.Ticks);
    }

    public void SetRequestUrl(string requestUrl)
    {
        // The argument is placed as-is inside the call, so the caller must pass a complete
        // JavaScript expression, for example a quoted string.
        ScriptManager.RegisterStartupScript(Page, Page.GetType(), "InitGraph",
                      "InitGraph(" + requestUrl + ");", true);
    }
}
