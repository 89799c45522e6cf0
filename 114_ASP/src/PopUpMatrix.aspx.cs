/*
 * Shows a pop-up video matrix for a house, or for one remote computer of that house, chosen by the
 * ServerPath query string, with a mute button and a volume slider bound to stored house values.
 * Page_Load splits and validates the path and opens the house folder. When a second segment is
 * present it also opens that remote's folder under Remotes. It then fills the media entry control
 * and records a PastSourceVideo marker. The two handlers rely on myHouseData from that load, which
 * ASP.NET runs before them.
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
using System.Drawing;
using UserControls;
using InterfacesAndClasses;
using WebFiler;

public partial class Panels_Computer_Media_PopUpMatrix : Visi2PageBase
{
    private Visi2Helper myVisi2Helper;
    private HouseBaseAccess myHouseData;
    private HouseBaseAccess myCompData;

    #region EVENT DELEGATES

    protected void Page_Load(object sender, EventArgs e)
    {
        myVisi2Helper = new Visi2Helper(Request);
        string myServerPath = Request.QueryString["ServerPath"];
        char[] myChar = "/".ToCharArray();
        // For "HouseA/PC1", Arr[0] is "HouseA" and Arr[1] is "PC1"; a path with no slash takes the
        // local branch.
        String[] Arr = myServerPath.Split(myChar);
        CheckServerPath(Arr);

        string myHouse = Arr[0];
        myHouseData = new HouseBaseAccess(Visi2Helper.HouseBasePath + "/" + myHouse);

        if(Arr.Length > 1)
        {
            string myComp = Arr[1];
            // PastSourceVideo becomes "Remote PC1" only when the stored SourceVideo differs from
            // the remote name.
            if(myHouseData.ReadText("SourceVideo", string.Empty) != myComp)
            {
                myHouseData.WriteText("PastSourceVideo", "Remote " + myComp);
            }

            myCompData = new HouseBaseAccess(myHouseData.HauseBasePath + "/Remotes/" + myComp);

            mediaentry.PopulateForMatrix(myHouseData, myCompData, false);
            mediaentry.Color = "Computer";
            mediaentry.DisableClicks = true;
        }
        else
        {
            if (myHouseData.ReadText("SourceVideo", string.Empty) != string.Empty)
            {
                myHouseData.WriteText("PastSourceVideo", "Local ");
            }

            mediaentry.PopulateForMatrix(myHouseData, null, false);
            mediaentry.Color = "Computer";
            mediaentry.DisableClicks = true;
        }

        ButtonMute.Pressed = (myHouseData.ReadText("VidSystemMute", "0") != "0");

        // Volume is loaded only on the first request, so a posted-back slider value is not
        // overwritten; a value that fails to parse leaves myVal at 0.
        if (!IsPostBack)
        {
            int myVal;

            int.TryParse(myHouseData.ReadText("VidSystemVolume", "25"), out myVal);

            SliderVolume.ActualVal = myVal;
        }
    }

    #endregion

    private static void CheckServerPath(string[] segments)
    {
        foreach (string segment in segments)
        {
            if (segment == "." || segment == ".." || segment.IndexOf('\\') >= 0)
                throw new HttpException(400, "Invalid ServerPath.");
        }
    }

    #region CONTROL BINDINGS

    protected void SliderVolumeClicked(object sender, System.EventArgs e)
    {
        myHouseData.WriteText("VidSystemVolume", SliderVolume.ActualVal + "");
    }

    protected void ButtonMuteClicked(object sender, System.EventArgs e)
    {
        int myVal;

        if (int.TryParse(myHouseData.ReadText("VidSystemMute", "0"), out myVal))
        {
            string MuteVal = "0";
            // Toggles the setting: a stored 0 becomes "1" and any other integer becomes "0";
            // non-numeric text leaves mute unchanged.
            if (myVal == 0) MuteVal = "1";
            myHouseData.WriteText("VidSystemMute", MuteVal);
            ButtonMute.Pressed = (MuteVal != "0");
        }
    }


    #endregion
}
