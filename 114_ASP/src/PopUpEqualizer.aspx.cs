/*
 * Shows a pop-up equalizer whose five sliders (volume, bass, middle, treble, balance) mirror text
 * values stored under a house folder named by the ServerPath query string. Each request's
 * Page_Load loads those values into the sliders. ASP.NET runs Page_Load before control event
 * handlers, so myServerPath is already set when a slider or reset handler writes its new value.
 * Each handler then reloads all five sliders, so the page shows the stored values.
 */
using System;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.Configuration;
using System.Resources;
using UserControls;
using InterfacesAndClasses;
using WebFiler;

public partial class Panels_Computer_Media_PopUpEqualizer : Visi2PageBase
{
    private MediaAccess myCurrenColors;
    private HouseBaseAccess myServerPath;

    #region EVENT DELEGATES

    protected void Page_Load(object sender, EventArgs e)
    {
        // The colors object is taken only when the application variable exists; otherwise the
        // field stays null.
        if (Application[Parm.AppVar.CurrentColors] != null)
        {
            myCurrenColors = (MediaAccess)Application[Parm.AppVar.CurrentColors];
        }

        TessitureUpdate();
    }


    #endregion

    #region TESSITURE DELEGATES

    private void TessitureUpdate()
    {
        SetServer(Request.QueryString["ServerPath"]);
    }

    /// <summary>
    /// A null ServerPath skips the segment check and yields a storage path ending in a bare slash.
    /// </summary>
    private void SetServer(string e)
    {
        if (e != null)
        {
            CheckServerPath(e.Split('/'));
        }
        myServerPath = new HouseBaseAccess(Visi2Helper.HouseBasePath + "/" + e);
        int myVal;

        // Each value is read with "25" as its fallback; text that does not parse as an integer
        // leaves that slider at whatever value it already holds.
        if (int.TryParse(myServerPath.ReadText("EQSystemVolume", "25"), out myVal))
        {
            SliderVolume.ActualVal = myVal;
        }
        if (int.TryParse(myServerPath.ReadText("EQSystemBass", "25"), out myVal))
        {
            SliderBass.ActualVal = myVal;
        }
        if (int.TryParse(myServerPath.ReadText("EQSystemMiddle", "25"), out myVal))
        {
            SliderMiddle.ActualVal = myVal;
        }
        if (int.TryParse(myServerPath.ReadText("EQSystemTreble", "25"), out myVal))
        {
            SliderTreble.ActualVal = myVal;
        }
        if (int.TryParse(myServerPath.ReadText("EQSystemBalance", "25"), out myVal))
        {
            SliderBalance.ActualVal = myVal;
        }
    }

    /// <summary>
    /// Rejects with HTTP 400 any '.' or '..' segment, or any segment holding a backslash, before
    /// the path is combined; for example, "House/../X" fails at its second segment.
    /// </summary>
    private static void CheckServerPath(string[] segments)
    {
        foreach (string segment in segments)
        {
            if (segment == "." || segment == ".." || segment.IndexOf('\\') >= 0)
                throw new HttpException(400, "Invalid ServerPath.");
        }
    }
    #endregion

    #region CONTROL BINDINGS

    protected void SliderVolumeClicked(object sender, System.EventArgs e)
    {
        myServerPath.WriteText("EQSystemVolume", SliderVolume.ActualVal + "");
        // Reloading after the write makes the slider show the value as stored.
        TessitureUpdate();
    }

    protected void SliderBassClicked(object sender, System.EventArgs e)
    {
        myServerPath.WriteText("EQSystemBass", SliderBass.ActualVal + "");
        TessitureUpdate();
    }

    protected void SliderMiddleClicked(object sender, System.EventArgs e)
    {
        myServerPath.WriteText("EQSystemMiddle", SliderMiddle.ActualVal + "");
        TessitureUpdate();
    }

    protected void SliderTrebleClicked(object sender, System.EventArgs e)
    {
    myServerPath.WriteText("EQSystemTreble", SliderTreble.ActualVal + "");
        TessitureUpdate();
    }

    protected void SliderBalanceClicked(object sender, System.EventArgs e)
    {
        myServerPath.WriteText("EQSystemBalance", SliderBalance.ActualVal + "");
        TessitureUpdate();
    }

    protected void ButtonResetClicked(object sender, System.EventArgs e)
    {
        // Resets all five settings to 25, the same value the reads use as their fallback.
        myServerPath.WriteText("EQSystemVolume", "25");
        myServerPath.WriteText("EQSystemBass", "25");
        myServerPath.WriteText("EQSystemMiddle", "25");
        myServerPath.WriteText("EQSystemTreble", "25");
        myServerPath.WriteText("EQSystemBalance", "25");
        TessitureUpdate();
    }
    #endregion
}
