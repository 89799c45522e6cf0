/// <summary>
/// The controls of ~/Panels/Computer/Assistants/Diagnosis/BusAddresses.aspx (121_part/src/busaddresses.aspx).
/// </summary>
public partial class Panels_Computer_Assistants_Diagnosis_BusAddresses
{
    protected global::System.Web.UI.WebControls.PlaceHolder PlaceHolderBusAddresses;

    public new global::MasterPages_Config Master
    {
        get { return (global::MasterPages_Config)base.Master; }
    }
}
