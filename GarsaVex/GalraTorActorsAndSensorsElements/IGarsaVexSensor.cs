/*
 * Sensor contract: an IGarsaVex that carries one settable GalraTorAddress.
 */
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;

namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    public interface IGarsaVexSensor : IGarsaVex
    {
        GalraTorAddress Address { get; set; }
    }
}
