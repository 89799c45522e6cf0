/*
 * Chooses node generation from the device type, lowercased first: "mystromswitch" and "philipshue"
 * both go to the base class generator, and every other type returns null.
 */
using HouseBaseData.Actors;
using HouseBaseData.Controls;
using HouseBaseData.Enum;
using System;

namespace HouseBaseData.Controls.ReadyToAssign.HBNodeGenerator
{
	public class HBNodeGeneratorBabylonLight : HBNodeGeneratorBase
	{
		public HBNodeGeneratorBabylonLight(HBRoot hbRoot): base(hbRoot)
		{

		}

		public HBNode GenerateHBNode(HBReadyToAssignDevice readyToAssignDevice)
		{
			// A null DeviceType throws here, because ToLower is called on it before any case is
			// matched.
			switch (readyToAssignDevice.DeviceType.ToLower())
			{
				case "mystromswitch":
					return base.GenerateHBNode(readyToAssignDevice);
				case "philipshue":
					return base.GenerateHBNode(readyToAssignDevice);
			}
			return null;
		}

	}
}
