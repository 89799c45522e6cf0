/*
 * Routes a ready-to-assign device to the node generator for its interface type, matched after
 * lowercasing, so "Altavio.Babylon" selects the Babylon generator. Each generator is created on
 * first use with this factory's HBRoot and reused for every later call.
 */
using HouseBaseData.Enum;

namespace HouseBaseData.Controls.ReadyToAssign.HBNodeGenerator
{
    public class HBNodeGeneratorFactory
    {
        private HBRoot _hbRoot;

        public HBNodeGeneratorFactory(HBRoot hbRoot)
        {
            _hbRoot = hbRoot;
        }

        private HBNodeGeneratorGalraTor HBNodeGeneratorGalraTor => _hbNodeGeneratorGalraTor ?? (_hbNodeGeneratorGalraTor = new HBNodeGeneratorGalraTor(_hbRoot));
        private HBNodeGeneratorGalraTor _hbNodeGeneratorGalraTor;

        private HBNodeGeneratorBabylonLight HBNodeGeneratorBabylonLight => _hbNodeGeneratorBabylonLight ??
                                                                           (_hbNodeGeneratorBabylonLight =
                                                                                new HBNodeGeneratorBabylonLight(
                                                                                    _hbRoot));
        private HBNodeGeneratorBabylonLight _hbNodeGeneratorBabylonLight;

        private HBNodeGeneratorTalriLin HBNodeGeneratorTalriLin =>
            _hbNodeGeneratorTalriLin ??
            (_hbNodeGeneratorTalriLin = new HBNodeGeneratorTalriLin(_hbRoot));

        private HBNodeGeneratorTalriLin _hbNodeGeneratorTalriLin;

        public HBNode GenerateHBNode(IHBReadyToAssignDevice readyToAssignDevice)
        {
            switch (readyToAssignDevice.InterfaceType.ToLower())
            {
                case "oblerio.galrator":
                    return HBNodeGeneratorGalraTor.GenerateHBNode(readyToAssignDevice);
                case "altavio.babylon":
                    return HBNodeGeneratorBabylonLight.GenerateHBNode(readyToAssignDevice);
                case "altavio.talrilin":
                    return HBNodeGeneratorTalriLin.GenerateHBNode(readyToAssignDevice);
                // Interface types without a generator return null instead of throwing, so callers
                // receive null for them.
                default:
                    return null;
            }
        }
    }
}
