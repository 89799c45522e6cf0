/*
 * Code-behind for a media control popup that forwards each button click to the shared
 * HbMediaService.HBMediaMba object and passes any result other than "true" to ShowMessage.
 * Page_Load hides the buttons and title when poll 3 is not running, and on the first request
 * styles the Pause, Random and Loop buttons from that object's state. It also hides four buttons
 * when the TouchDector setting is "disabled". The Random and Loop handlers flip flags on
 * mediaPlayer and recolour their own button, while the remaining handlers issue one command each.
 */
using System;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Configuration;
using HouseBase_Client.Actors.HBMediaTube;

public partial class Panels_Computer_Media_PopUpFunctions : System.Web.UI.Page
{

    protected void Page_Load(object sender, EventArgs e)
    {
        // This check runs on every request, postbacks included, unlike the styling block below.
        if (HbMediaService.HBMediaMba.IsPollRunning(3) == false)
        {
            divbuttons.Visible = false;
            popup_title.Visible = false;
        }
        // Styling happens only on the first request. On postbacks, only the Random and Loop
        // handlers restyle their buttons; ButtonPauseClicked leaves the Pause button's class and
        // tooltip unchanged.
        if (IsPostBack == false)
        {
            // ButtonPauseClicked makes the same IsPollRunning(2) test: when it is true, the button
            // gets the _i class and play tooltip, and a click calls PlayMediaTube.
            if (HbMediaService.HBMediaMba.IsPollRunning(2))
            {
                ButtonPause.Button.CssClass = "ButtonPause_i";
                ButtonPause.Button.ToolTip = GetGlobalResourceObject("Resource", "BUTTON_PLAY_TOOLTIP").ToString();
            }
            else
            {
                ButtonPause.Button.CssClass = "ButtonPause_t";
                ButtonPause.Button.ToolTip = GetGlobalResourceObject("Resource", "BUTTON_PAUSE_TOOLTIP").ToString();
            }
            if (HbMediaService.HBMediaMba.mediaPlayer.Random)
            {
                ButtonRandom.Button.CssClass = "ButtonBlue";
            }
            else
            {
                ButtonRandom.Button.CssClass = "ButtonLightBlue";
            }
            if (HbMediaService.HBMediaMba.mediaPlayer.Loop)
            {
                ButtonLoop.Button.CssClass = "ButtonBlue";
            }
            else
            {
                ButtonLoop.Button.CssClass = "ButtonLightBlue";
            }

            // This is an exact, case-sensitive comparison. A missing key yields null, which is
            // unequal, so the buttons stay visible.
            if (ConfigurationManager.AppSettings["TouchDector"] == "disabled")
            {
                ButtonRandom.Visible = false;
                ButtonLoop.Visible = false;
                ButtonRandom.Enabled = false;
                ButtonLoop.Enabled = false;
                ButtonSaveAdHocPlaylist.Visible = false;
                ButtonSaveAdHocPlaylist.Enabled = false;
                ButtonReset.Visible = false;
                ButtonReset.Enabled = false;
            }
        }
    }
    protected void ButtonOffClicked(object Sender, EventArgs e)
    {
        // The page redirects only on an exact "true" result. The relative path resolves against
        // this page's own URL, two folders up.
        string result = HbMediaService.HBMediaMba.StopAndPwrOff();
        if (result != "true")
        {
            ShowMessage(result);
        }
        else
        {
            Response.Redirect("../../Select.aspx");
        }
    }
    protected void ButtonRew15Clicked(object Sender, EventArgs e)
    {
        // The forward handler passes the same magnitude with a positive sign, so the two buttons
        // move by equal amounts in opposite directions.
        string result = HbMediaService.HBMediaMba.RevForw15Sec(-130998);
        if (result != "true")
        {
            ShowMessage(result);
        }
    }
    protected void ButtonForward15Clicked(object Sender, EventArgs e)
    {
        string result = HbMediaService.HBMediaMba.RevForw15Sec(130998);
        if (result != "true")
        {
            ShowMessage(result);
        }
    }
    /// <summary>
    /// Web radio calls NextTrack with Float: 1. The five listed HBMEDIATUBE modes and every other
    /// mode call it without arguments. Only the final fallback compares case-insensitively, so a
    /// result of "True" counts as success there but is shown as a message in the earlier branches.
    /// Runmode() is called again for each comparison.
    /// </summary>
    protected void ButtonNextClicked(object Sender, EventArgs e)
    {
        string result = String.Empty;
        if (HbMediaService.HBMediaMba.Runmode() == Runmode.WEBRADIO)
        {
            result = HbMediaService.HBMediaMba.NextTrack(Float: 1);
            if (result != "true")
            {
                ShowMessage(result);
            }
            return;
        }
        else
        {
            if (HbMediaService.HBMediaMba.Runmode() == Runmode.HBMEDIATUBE_LIVESTREAM ||
                HbMediaService.HBMediaMba.Runmode() == Runmode.HBMEDIATUBE_MOVIE ||
                HbMediaService.HBMediaMba.Runmode() == Runmode.HBMEDIATUBE_PODCAST ||
                HbMediaService.HBMediaMba.Runmode() == Runmode.HBMEDIATUBE_PSYRADIO ||
                HbMediaService.HBMediaMba.Runmode() == Runmode.HBMEDIATUBE_MUSIC)
            {
                result = HbMediaService.HBMediaMba.NextTrack();
                if (result != "true")
                {
                    ShowMessage(result);
                }
                return;
            }
            else
            {
                result = HbMediaService.HBMediaMba.NextTrack();
            }
        }
        if (result.ToLower() != "true")
        {
            ShowMessage(result);
        }
    }

    protected void ButtonPrevClicked(object Sender, EventArgs e)
    {
        string result = String.Empty;

        if (HbMediaService.HBMediaMba.Runmode() == Runmode.WEBRADIO)
        {
            result = HbMediaService.HBMediaMba.PrevTrack(Float: 1);
            if (result != "true")
            {
                ShowMessage(result);
            }
            return;
        }
        else
        {
            // Movie mode takes this branch only when the ad hoc playlist type is TV and the player
            // is not full screen. Any other movie case falls to the else branch, which makes the
            // same PrevTrack call but checks the result case-insensitively.
            if (HbMediaService.HBMediaMba.Runmode() == Runmode.HBMEDIATUBE_LIVESTREAM ||
                (HbMediaService.HBMediaMba.Runmode() == Runmode.HBMEDIATUBE_MOVIE
                && HbMediaService.HBMediaMba.GetAdhocPlaylist().PlaylistType == HB.M.Media.Common.PlaylistType.TV &&
                HbMediaService.HBMediaMba.isFullScreen() == false) ||
                HbMediaService.HBMediaMba.Runmode() == Runmode.HBMEDIATUBE_PODCAST ||
                HbMediaService.HBMediaMba.Runmode() == Runmode.HBMEDIATUBE_PSYRADIO ||
                HbMediaService.HBMediaMba.Runmode() == Runmode.HBMEDIATUBE_MUSIC)
            {
                result = HbMediaService.HBMediaMba.PrevTrack();
                if (result != "true")
                {
                    ShowMessage(result);
                }
                return;
            }
            else
            {
                result = HbMediaService.HBMediaMba.PrevTrack();
            }
        }
        if (result.ToLower() != "true")
        {
            ShowMessage(result);
        }
    }
    protected void ButtonPauseClicked(object Sender, EventArgs e)
    {
        string result;
        // The Pause button's CSS class is not updated after the call, so it keeps whatever
        // Page_Load set on the first request.
        if (HbMediaService.HBMediaMba.IsPollRunning(2))
        {
            result = HbMediaService.HBMediaMba.PlayMediaTube();
        }
        else
        {
            result = HbMediaService.HBMediaMba.PauseMediaTube();
        }
        if (result != "true")
        {
            ShowMessage(result);
        }
    }

    protected void ButtonSleepPlusClicked(object Sender, EventArgs e)
    {
        string result;
        // Each click adds 15 to the sleep timer, the minus button passes -15, and reset passes 0
        // with the second argument true.
        result = HbMediaService.HBMediaMba.SleepTimer(15);
        if (result != "true")
        {
            ShowMessage(result);
        }
    }

    protected void ButtonSleepMinusClicked(object Sender, EventArgs e)
    {
        string result;
        result = HbMediaService.HBMediaMba.SleepTimer(-15);
        if (result != "true")
        {
            ShowMessage(result);
        }
    }

    protected void ButtonSleepResetClicked(object Sender, EventArgs e)
    {
        string result;
        result = HbMediaService.HBMediaMba.SleepTimer(0, true);
        if (result != "true")
        {
            ShowMessage(result);
        }
    }

    protected void ButtonRandomClicked(object Sender, EventArgs e)
    {
        // The flag is read and written back on the shared mediaPlayer object, so the button colour
        // follows its new value: blue when on, light blue when off.
        HbMediaService.HBMediaMba.mediaPlayer.Random = !HbMediaService.HBMediaMba.mediaPlayer.Random;
        if (HbMediaService.HBMediaMba.mediaPlayer.Random)
        {
            ButtonRandom.Button.CssClass = "ButtonBlue";
        }
        else
        {
            ButtonRandom.Button.CssClass = "ButtonLightBlue";
        }
    }

    protected void ButtonLoopClicked(object Sender, EventArgs e)
    {
        HbMediaService.HBMediaMba.mediaPlayer.Loop = !HbMediaService.HBMediaMba.mediaPlayer.Loop;
        if (HbMediaService.HBMediaMba.mediaPlayer.Loop)
        {
            ButtonLoop.Button.CssClass = "ButtonBlue";
        }
        else
        {
            ButtonLoop.Button.CssClass = "ButtonLightBlue";
        }
    }

    protected void ButtonResetClicked(object Sender, EventArgs e)
    {
        // This writes a script into the response rather than calling Response.Redirect, and it
        // uses an absolute path, unlike ButtonOffClicked.
        Response.Write("<script>window.location='/Panels/Computer/Select.aspx';</script>");
    }

    protected void ButtonSaveAdHocPlaylistClicked(object Sender, EventArgs e)
    {
        // The return value, if any, is not checked, so no message is shown on failure.
        HbMediaService.HBMediaMba.SaveAdHocPlaylist();
    }
}
