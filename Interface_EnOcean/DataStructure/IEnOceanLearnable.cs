/*
 * Contract for objects that expose a settable HouseBaseAccess and a settable parameterless
 * LearnableDelegate callback.
 */
using InterfacesAndClasses;

namespace Interface_EnOcean.DataStructure
{
    public delegate void EnOceanLearnableDelegate();

    public interface IEnOceanLearnable
    {
        HouseBaseAccess Hba { get; set; }

        EnOceanLearnableDelegate LearnableDelegate { get; set; }
    }
}
