/*
 * Process-control settings bound to the AccAndSec child node, with its default executable path.
 */
namespace HouseBaseData.Systems.ProcessControl
{
  public class HBAccAndSec : HBProcessControl
  {
    public HBAccAndSec()
      : base(new HBProcessControl().GetSubNode("AccAndSec"))
    {
    }
    public const string DEFAULT_EXE_FILE = @"C:\altaVio\Bin\AccAndSec\AccAndSec_Manager.exe";
  }
}
