/*
 * Names meter kinds with implicit codes 0 to 4; None is 0, the default.
 */
namespace HouseBaseData.Sensors.Meters
{
    public enum CounterType
    {
        None,
        Electricity,
        Water,
        Heating,
        Gas
    }
}
