/*
 * Process-control settings bound to the VideoServer child node.
 */
namespace HouseBaseData.Systems.ProcessControl
{
  public class HBVideoServer : HBProcessControl
  {
    public HBVideoServer()
      : base(new HBProcessControl().GetSubNode("VideoServer"))
    {
    }
  }
}
