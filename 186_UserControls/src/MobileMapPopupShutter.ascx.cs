/*
 * Builds a shutter popup fragment for the house node named in the query string. At init it
 * resolves the node and writes its disabled flags and manual LamPos into value fields. It then
 * styles the up/down buttons and help hints to show which manual position is active. Clicking
 * either button clears that highlight and registers a startup script call with the disabled flag,
 * current height and LamPos. The click handlers read fields and HbNode set in Page_Init, so init
 * must have run earlier in the same request.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using HouseBaseData.Actors;
using HouseBaseData;
using System.Threading;
using System.Web.Profile;

public partial class Mobile_UserControls_MobileMapPopupShutter : System.Web.UI.UserControl
{
    /// <summary>
    /// House data source, fetched at init and used only to look up the node.
    /// </summary>
    HouseBase hb;

    /// <summary>
    /// Shutter node shown by this control, assigned in Page_Init and read again by both click
    /// handlers for their script arguments.
    /// </summary>
    public HBShutter HbNode;


    protected void Page_Init(object sender, EventArgs e)
    {
        string path = HttpUtility.UrlDecode(Request.QueryString["path"]);
        hb = Visi2Helper.GetHouseBase();
        // Keeps the text after the last backslash, so "Floor\Room\S1" gives "S1". Without a
        // backslash, LastIndexOf returns -1 and the whole path is kept.
        String entryName = path.Substring(path.LastIndexOf("\\") + 1);
        HBNode hbNode = hb.GetNodeByName(entryName);
        // The cast throws InvalidCastException if the node found is not an HBShutter.
        HbNode = (HBShutter)hbNode;


        //setzen der Werte in aspx
        
        HeightDisabled.Value = HbNode.HeightDisabled ? "1" : "0";
        // Flags are stored as "1"/"0" text so the click handlers can compare them as strings.
        LamPosDisabled.Value = HbNode.LamPosDisabled ? "1" : "0";

        // Concatenating with an empty string turns the number into text for the string cases in
        // the switch below.
        LamPosManual.Value = ((HBShutter)HbNode).LampPosInManual + ""; //-1: default; 1:up; 0: down

        lblHeaderTiltDown.Text = ((HBShutter)HbNode).ButtonLabelTiltDown;
        lblHeaderLampUp.Text = ((HBShutter)HbNode).ButtonLabelLampPosUp;

        hlpLampUp.Attributes["tooltip"] = ((HBShutter)HbNode).ButtonHelpLampPosUp;
        hlpLampDown.Attributes["tooltip"] = ((HBShutter)HbNode).ButtonHelpLampPosDown;

        // Highlights the button for the manual position and shows only its help hint. For example,
        // "1" gives the up button btn-activate and shows hlpLampUp. Any value other than the three
        // listed falls to default and looks the same as "-1".
        switch (LamPosManual.Value)
        {
            case "-1":
                btnLampPosUp.CssClass = "btn";
                btnLampPosDown.CssClass = "btn";
                hlpLampUp.Visible = false;
                hlpLampDown.Visible = false;
                break;
            case "1":
                btnLampPosUp.CssClass = "btn btn-activate";
                btnLampPosDown.CssClass = "btn";
                hlpLampUp.Visible = true;
                hlpLampDown.Visible = false;
                break;
            case "0":
                btnLampPosUp.CssClass = "btn";
                btnLampPosDown.CssClass = "btn btn-activate";
                hlpLampUp.Visible = false;
                hlpLampDown.Visible = true;
                break;
            default:
                btnLampPosUp.CssClass = "btn";
                btnLampPosDown.CssClass = "btn";
                hlpLampUp.Visible = false;
                hlpLampDown.Visible = false;
                break;
        }

        LamPosDisabled.Value = HbNode.LamPosDisabled ? "1" : "0";
    }

    /// <summary>
    /// Returns the current thread's culture name, such as "en-US".
    /// </summary>
    protected string Culture()
    {
        return Thread.CurrentThread.CurrentCulture.ToString();
    }

    /// <summary>
    /// Every case of the switch resets both buttons to plain btn and hides both hints, so no manual
    /// position stays highlighted after a click. A value outside the three cases leaves the styling
    /// from init.
    /// </summary>
    protected void btnLampPosUpClicked(object sender, EventArgs e)
    {
        // deactivate
        switch (LamPosManual.Value)
        {
            case "-1":
                btnLampPosUp.CssClass = "btn";
                btnLampPosDown.CssClass = "btn";
                hlpLampUp.Visible = false;
                hlpLampDown.Visible = false;
                break;
            case "1":
                btnLampPosUp.CssClass = "btn";
                btnLampPosDown.CssClass = "btn";
                hlpLampUp.Visible = false;
                hlpLampDown.Visible = false;
                break;
            case "0":
                btnLampPosUp.CssClass = "btn";
                btnLampPosDown.CssClass = "btn";
                hlpLampUp.Visible = false;
                hlpLampDown.Visible = false;
                break;
        }

        // The flag is read back from the field and lower-cased so it is written as a script
        // boolean literal. For example, "1" gives true.
        bool lamPosDisabled = LamPosDisabled.Value == "1";
        // Emits CmdBtnUp(flag, height, lamPos) to run when the response loads. VisiLamPos is cast
        // to int so it is written as a whole number.
        ScriptManager.RegisterStartupScript(Page, typeof(string), "cmdBtnUp", "CmdBtnUp(" + lamPosDisabled.ToString().ToLower() + ", " + HbNode.VisiHeight + ", " + (int)HbNode.VisiLamPos + ");", true);
    }

    /// <summary>
    /// Mirrors the up handler, but registers CmdBtnDown under its own key so it does not collide
    /// with the up script.
    /// </summary>
    protected void btnLampPosDownClicked(object sender, EventArgs e)
    {
        // deactivate
        switch (LamPosManual.Value)
        {
            case "-1":
                btnLampPosUp.CssClass = "btn";
                btnLampPosDown.CssClass = "btn";
                hlpLampUp.Visible = false;
                hlpLampDown.Visible = false;
                break;
            case "1":
                btnLampPosUp.CssClass = "btn";
                btnLampPosDown.CssClass = "btn";
                hlpLampUp.Visible = false;
                hlpLampDown.Visible = false;
                break;
            case "0":
                btnLampPosUp.CssClass = "btn";
                btnLampPosDown.CssClass = "btn";
                hlpLampUp.Visible = false;
                hlpLampDown.Visible = false;
                break;
        }

        bool lamPosDisabled = LamPosDisabled.Value == "1";
        ScriptManager.RegisterStartupScript(Page, typeof(string), "cmdBtnDown", "CmdBtnDown(" + lamPosDisabled.ToString().ToLower() + ", " + HbNode.VisiHeight + ", " + (int)HbNode.VisiLamPos + ");", true);
    }
}
