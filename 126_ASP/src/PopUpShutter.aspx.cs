/*
 * Handles the button postbacks of a shutter pop-up page. Each height or lamella handler sends a
 * value on a 0–255 scale through Utils and copies the same value into the ProcHeight or ProcLamPos
 * hidden field. The manual step buttons and OK start from the current Storen values and keep
 * Slider in step. The unlock buttons and OK read Config anew on every click and choose the SE4
 * address or the other address before writing through KnxCommunication. Close and OK both leave
 * slider mode the same way.
 */
using System;
using System.Web;

public partial class Panels_Computer_Assistants_SetStoren_PopUpShutter : System.Web.UI.Page
{
  protected void ButtonAufClicked(object sender, EventArgs e)
  {
    Utils.SetStorenHeight(255);
    ProcHeight.Value = "255";
  }
  protected void ButtonStopClicked(object sender, EventArgs e)
  {
    // Re-sends the current Storen height instead of a fixed value, and leaves ProcHeight as it is.
    Utils.SetStorenHeight(Storen.storenheight);
  }
  protected void ButtonAbClicked(object sender, EventArgs e)
  {
    Utils.SetStorenHeight(0);
    ProcHeight.Value = "0";
  }

  protected void ButtonDownTiltClicked(object sender, EventArgs e)
  {
    Utils.SetStorenHeight(224);
    ProcHeight.Value = "224";
  }

  //
  // LamPos
  //
  protected void ButtonLamPos100Clicked(object sender, EventArgs e)
  {
    Utils.SetStorenLamPos(255);
    ProcLamPos.Value = "255";
  }

  protected void ButtonLamPos75Clicked(object sender, EventArgs e)
  {
    // The presets are 255 scaled to 75, 50 and 25 percent and rounded down, for example 255 × 0.75
    // = 191.25 gives 191.
    Utils.SetStorenLamPos(191);
    ProcLamPos.Value = "191";
  }

  protected void ButtonLamPos50Clicked(object sender, EventArgs e)
  {
    Utils.SetStorenLamPos(127);
    ProcLamPos.Value = "127";
  }

  protected void ButtonLamPos25Clicked(object sender, EventArgs e)
  {
    Utils.SetStorenLamPos(63);
    ProcLamPos.Value = "63";
  }

  protected void ButtonLamPos00Clicked(object sender, EventArgs e)
  {
    Utils.SetStorenLamPos(0);
    ProcLamPos.Value = "0";
  }
  protected void ButtonLamPosManualUpClicked(object sender, EventArgs e)
  {
    // Moves one step of 32 and clamps at the top, for example 240 + 32 = 272, which becomes 255.
    int pos = Storen.storenlampos + 32;
    if (pos > 255) pos = 255;
    Utils.SetStorenLamPos(pos);
    ProcLamPos.Value = System.Convert.ToString(pos);
    Slider.Value = pos;
  }
  protected void ButtonLamPosManualDownClicked(object sender, EventArgs e)
  {
    // Clamps at the bottom, for example 20 − 32 = −12, which becomes 0.
    int pos = Storen.storenlampos - 32;
    if (pos < 0) pos = 0;
    Utils.SetStorenLamPos(pos);
    ProcLamPos.Value = System.Convert.ToString(pos);
    Slider.Value = pos;
  }

  protected void ButtonUnlockForce1Clicked(object sender, EventArgs e)
  {
    try
    {
      Config cfg = new Config();
      cfg.Read();
      // The SE4 configuration uses its own force address. Every other configuration value falls
      // through to the else branch.
      if (cfg.config == Config.FCD_CFG_SE4)
      {
        KnxCommunication.Write_2byte_float(Config.FORCE1ADDR_SE4, "123");
      }
      else
      {
        KnxCommunication.Write_2byte_float(Config.FORCE1ADDR, "123");
      }
    }
    catch
    {

    }
  }

  protected void ButtonUnlockForce2Clicked(object sender, EventArgs e)
  {
    try
    {
      Config cfg = new Config();
      cfg.Read();
      if (cfg.config == Config.FCD_CFG_SE4)
      {
        KnxCommunication.Write_2byte_float(Config.FORCE2ADDR_SE4, "123");
      }
      else
      {
        KnxCommunication.Write_2byte_float(Config.FORCE2ADDR, "123");
      }
    }
    catch
    {

    }
  }

  protected void ButtonUnlockForce3Clicked(object sender, EventArgs e)
  {
    try
    {
      Config cfg = new Config();
      cfg.Read();
      if (cfg.config == Config.FCD_CFG_SE4)
      {
        KnxCommunication.Write_2byte_float(Config.FORCE3ADDR_SE4, "123");
      }
      else
      {
        KnxCommunication.Write_2byte_float(Config.FORCE3ADDR, "123");
      }
    }
    catch
    {

    }
  }

  protected void ButtonUnlockForce4Clicked(object sender, EventArgs e)
  {
    try
    {
      Config cfg = new Config();
      cfg.Read();
      if (cfg.config == Config.FCD_CFG_SE4)
      {
        KnxCommunication.Write_2byte_float(Config.FORCE4ADDR_SE4, "123");
      }
      else
      {
        KnxCommunication.Write_2byte_float(Config.FORCE4ADDR, "123");
      }
    }
    catch
    {

    }
  }

  protected void ButtonCloseClicked(object sender, EventArgs e)
  {
    Slider.Visible = false;
    ButtonCfg.Enabled = true;
    ButtonClose.Visible = false;
    ButtonOk.Visible = false;
  }

  protected void ButtonOkClicked(object sender, EventArgs e)
  {
    string msg;

    // Negative slider values are raised to 0 before they are sent and shown.
    if (Slider.Value < 0) Slider.Value = 0;
    Utils.SetStorenLamPos(Slider.Value);
    ProcLamPos.Value = System.Convert.ToString(Slider.Value);

    // Builds the payload as "height,lampos", for example "255,127".
    msg = Storen.storenheight + "," + Storen.storenlampos;
    Config cfg = new Config();
    cfg.Read();
    if (cfg.config == Config.FCD_CFG_SE4)
    {
      KnxCommunication.Write_Uint8(Config.POSITION_CONFIGADDR_SE4, msg);
    }
    else
    {
      KnxCommunication.Write_Uint8(Config.POSITION_CONFIGADDR, msg);
    }

    // Hides the same controls and re-enables ButtonCfg exactly as ButtonCloseClicked does, so
    // after the write the page is back in normal mode.
    Slider.Visible = false;
    ButtonCfg.Enabled = true;
    ButtonClose.Visible = false;
    ButtonOk.Visible = false;
  }
}
