/*
 * Manages the folder of ready-to-assign cloud gateways for one interface, at
 * root/Controls/ReadyToAssign/interface/Gateways. CreateOrMergeGatewayInQueue first requires the
 * interface to exist. It then reuses the queued gateway whose DeviceId matches or creates a new
 * one, and on every call it refreshes that gateway's last-seen time and pairing state.
 * GetAllGateways lists the queued gateway folders in a stable natural order, skipping those whose
 * names start with an underscore.
 */
using HouseBaseData.Interface;
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;

namespace HouseBaseData.Controls.ReadyToAssign
{
    public class HBReadyToAssignGatewaysQueue : HBNode
    {
        public const String FOLDER_NAME = "ReadyToAssign";
        private readonly String _interfaceName;

    	/// <summary>
    	/// Sorts in natural order through the Windows shlwapi StrCmpLogicalW, so runs of digits
    	/// compare as numbers, e.g. "gw2" sorts before "gw10".
    	/// </summary>
    	private class IntelligentComparer : System.Collections.Generic.IComparer<String>
        {
	    	[System.Runtime.InteropServices.DllImport("shlwapi.dll", CharSet=System.Runtime.InteropServices.CharSet.Unicode)]
		    static extern int StrCmpLogicalW(String x, String y);

	    	public int Compare(String x, String y)
		    {
    		      return StrCmpLogicalW(x, y);
	      	}
	    }
	
	    public HBReadyToAssignGatewaysQueue(String houseBasePath, String houseBaseRoot, String interfaceName) : base(houseBasePath)
        {
            _houseBaseRoot = houseBaseRoot;
            _interfaceName = interfaceName;
        }

        public String ReadyToAssignPath
        {
            get
            {
                return Path.Combine(_houseBaseRoot, "Controls", FOLDER_NAME, _interfaceName);
            }
        }

        public String GatewaysQueuePath
        {
            get
            {
                String path = Path.Combine(ReadyToAssignPath, "Gateways");
                // Reading this property creates the folder if it is missing, so callers can
                // enumerate it right away.
                if (!Directory.Exists(path)) IOAccess.DirectoryCreate(path);
                return path;
            }
        }

        public HBReadyToAssignGateway CreateOrMergeGatewayInQueue(String deviceType, String address, 
            HBReadyToAssignPairMode pairMode, HBReadyToAssignPairStatus pairStatus, HBReadyToAssignPairError pairError)
        {
            HBZalsazoGatewayInterface iface = HBZalsazoGatewayInterface.FindByName(_houseBaseRoot, _interfaceName, false);
            // Fails before the queue is touched, so no gateway is recorded for an interface that
            // does not exist.
            if (!iface.Exists()) throw new DirectoryNotFoundException("Interface " + _interfaceName + " not found!");

            String deviceId = HBReadyToAssignGateway.MakeGatewayId(deviceType, address);
           
            // check if there is an existing gateway in queue (maybe one has multiple cloud gateways!)
            HBReadyToAssignGateway existingGateway = null;
            // Matches on the stored DeviceId, case-insensitively, rather than on the folder name,
            // and the first match wins.
            foreach (String gatewayDir in Directory.GetDirectories(GatewaysQueuePath))
            {
                HBReadyToAssignGateway gatewayInQueue = new HBReadyToAssignGateway(gatewayDir);
                if (String.Equals(gatewayInQueue.DeviceId, deviceId, StringComparison.InvariantCultureIgnoreCase))
                {
                    existingGateway = gatewayInQueue;
                    break;
                }
            }

            if (existingGateway == null)
            {
                // first detection of device
                existingGateway = GetGatewayInQueue(deviceId);
                // The path is made before any property is written. FirstSeen and the identity
                // fields are set only on this first detection.
                existingGateway.MakePath();
                existingGateway.Interface = _interfaceName;
                existingGateway.DeviceId = deviceId;
                existingGateway.DeviceType = deviceType;
                existingGateway.Address = address;
                existingGateway.FirstSeen = DateTime.UtcNow;
            }

            // These values are overwritten on every call, whether the gateway is new or merged.
            existingGateway.LastSeen = DateTime.UtcNow;

            existingGateway.PairMode = pairMode;
            existingGateway.PairStatus = pairStatus;
            existingGateway.PairError = pairError;
            return existingGateway;
        }

        public HBReadyToAssignGateway GetGatewayInQueue(String name)
        {
            String path = Path.Combine(GatewaysQueuePath, MakeCompatibleFilename(name));
            return new HBReadyToAssignGateway(path);
        }

        public IList<HBReadyToAssignGateway> GetAllGateways()
        {
            List<HBReadyToAssignGateway> gateways = new List<HBReadyToAssignGateway>();

            // get all gateway dirs
            String gatewaysPath = GatewaysQueuePath;
            if (!Directory.Exists(gatewaysPath)) IOAccess.DirectoryCreate(gatewaysPath);
            String[] gatewayDirs = Directory.GetDirectories(gatewaysPath);

            // sort them so they are in same order each time
            try
            {
                // If the native call is unavailable, for example off Windows, the sort throws. The
                // catch then falls back to the default string ordering, which places "gw10" before
                // "gw2".
                Array.Sort(gatewayDirs, new IntelligentComparer());
            }
            catch
            {
                // use fallback if something goes wrong...
                Array.Sort(gatewayDirs);
            }

            foreach (String gatewayDir in gatewayDirs)
            {
                String folderName = Path.GetFileName(gatewayDir);
                // Folders whose names start with "_" are left out of the list, as are paths with
                // no file name.
                if (folderName == null || folderName.StartsWith("_")) continue;

                HBReadyToAssignGateway gateway = new HBReadyToAssignGateway(gatewayDir);
                gateways.Add(gateway); ;
            }

            return gateways;
        }
    }
}
