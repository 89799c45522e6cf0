using System.Web;
using iMSConfig;


public partial class Panels_Computer_Assistants_Energy_ConfigEnergyFlow : ConfigOptionsPage
{
}
