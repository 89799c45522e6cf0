using System;
using HouseBaseData.Enum;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace HouseBaseData.Controls.ReadyToAssign
{
	/// <summary>
	/// No explicit numbers are given, so reordering the members changes their values. Start and
	/// SaveConfigAndPair are the commands the KissNet gateway sends on (see KissNetData's
	/// ReadyToAssignConfig); I_P is what the insert page asks for.
	/// </summary>
	public enum ReadyToAssignConfig
	{
		PressButton,
		Credential,
		Start,
		SaveConfigAndPair,
		I_P
	}

    /// <summary>
    /// This interface provides general functionality to encapsulate the minimum functionality for a
    /// report, so that the user can assign the device to rooms. Normally ready to assign devices would be hidden for the user,
    /// because they don't have to deal within the console. For the user it would be the dialogue of adding a new device.
    /// </summary>
    public interface IHBReadyToAssignDevice
	{
		DisplayStringWithResourcesData DisplayTitle { get; set; }

		DisplayStringWithResourcesData DisplayDescription { get; set; }

		DisplayStringWithResourcesData DisplayInfo1 { get; set; }

		DisplayStringWithResourcesData DisplayInfo2 { get; set; }

		string Info { get; set; }

		DateTime FirstSeen { get; set; }

		HouseBaseType TypeInHouseBase { get; set; }

		string ImageType { get; set; }

		string SmartIconType { get; set; }

		string Interface { get; set; }

		string DeviceAddress { get; set; }

		string Address { get; set; }

		int Channel { get; set; }

		string InterfaceType { get; set; }

		string DeviceType { get; set; }

		string DeviceId { get; set; }

		bool IsHiddenByUser { get; set; }

		bool IsHiddenBySystem { get; set; }

		/// <summary>
		/// This property can be set by a device / interface when it wants to report something like, 
		/// that the device could be shown in a blinking mode or something alike.
		/// This will help the user to identify a weird entry.
		/// </summary>
		DisplayCanIdentifyData DisplayCanIdentify { get; set; }

		/// <summary>
		/// Returns the path of the parameter for hidden sub folder
		/// </summary>
		string ParametersPath { get; }

		// Methods

		/// <summary>
		/// Clears the parameters.
		/// </summary>
		void ClearParameters();
		/// <summary>
		/// Sets the parameter.
		/// </summary>
		void SetParameter(string paramName, string value);

		/// <summary>
		/// Gets the parameter as string
		/// </summary>
		string GetParameter(string paramName);

		/// <summary>
		/// Gets the parameter as int.
		/// </summary>
		int? GetParameterAsInt(string paramName);

		/// <summary>
		/// Gets the parameter as ulong.
		/// </summary>
		ulong? GetParameterAsUlong(string paramName);

        /// <summary>
        /// Name of HouseBase entry
        /// </summary>
        string EntryName { get; }
    }

	/// <summary>
	/// Zero is Unknown, so an unset value reads as Unknown.
	/// </summary>
	public enum EnumComChannel
	{
		Unknown = 0,
		DirectGateway = 1,
		ComChannelIndex1 = 2,
		TCP = 3,
	}

	/// <summary>
	/// Serialised by name, so renaming a member breaks stored or exchanged JSON while renumbering
	/// does not.
	/// </summary>
	[JsonConverter(typeof(StringEnumConverter))]
	public enum HBReadyToAssignPairMode
	{
		None = 0,
		PressButton = 1,
		GetCredentials = 2,
		Unknown = 3,
	}

	/// <summary>
	/// Serialised by name like the pair mode, so renaming a member breaks existing JSON.
	/// </summary>
	[JsonConverter(typeof(StringEnumConverter))]
	public enum HBReadyToAssignPairError
	{
		None = 0,
		Timeout= 1,
		WrongCredentials = 2,
		NotReachable = 3,
	}

	/// <summary>
	/// Serialised by name like the pair mode, so renaming a member breaks existing JSON.
	/// </summary>
	[JsonConverter(typeof(StringEnumConverter))]
    public enum HBReadyToAssignPairStatus
    {
	    None = 0,
	    Pending = 1,
	    Pairing = 2,
	    Connected = 3,
	    Error = 4,
	    PairingReady = 5,
	    PairingFail = 6,
	    found = 7,
	    existingDeleted = 8,
	    new_entry = 9,
	    existing_entry = 10,
    }
}
