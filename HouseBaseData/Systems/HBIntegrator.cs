/*
 * Holds integrator contact details (title, address, phone, fax, mail, web and hotline) as
 * Integrator_-prefixed attributes of the System\Integrator node. Each is read with an empty-string
 * fallback.
 */
using System.IO;

namespace HouseBaseData.Systems
{
  public class HBIntegrator : HBNode
  {
    /// <summary>
    /// Evaluated once when the type initializes, so a HouseBaseRoot changed afterwards is not
    /// picked up by instances built later.
    /// </summary>
    public static string HBIntegratorPath = Path.Combine(HouseBaseRoot, "System", "Integrator");

    public HBIntegrator()
      : base(HBIntegratorPath)
    {
    }

    public string IntegratorTitle
    {
      get { return ReadText("Integrator_Title", ""); }
      set { WriteText("Integrator_Title", value); }
    }
    public string Address
    {
      get { return ReadText("Integrator_Address", ""); }
      set { WriteText("Integrator_Address", value); }
    }
    public string TelNr
    {
      get { return ReadText("Integrator_TelNr", ""); }
      set { WriteText("Integrator_TelNr", value); }
    }
    public string FaxNr
    {
      get { return ReadText("Integrator_FaxNr", ""); }
      set { WriteText("Integrator_FaxNr", value); }
    }
    public string Mail
    {
      get { return ReadText("Integrator_Mail", ""); }
      set { WriteText("Integrator_Mail", value); }
    }
    public string Web
    {
      get { return ReadText("Integrator_Web", ""); }
      set { WriteText("Integrator_Web", value); }
    }
    public string Hotline
    {
      get { return ReadText("Integrator_Hotline", ""); }
      set { WriteText("Integrator_Hotline", value); }
    }
  }
}
