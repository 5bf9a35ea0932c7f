// Stand-in for Microsoft POS for .NET (Microsoft.PointOfService). POS for .NET finds the service
// objects of the point-of-sale devices installed on Windows; none can be installed here. Its devices
// are those listed in posdevices.txt in the device folder, named by the appSettings key "DeviceFolder"
// (else "devices" beside the program): one device a line, "Type,ServiceObjectName,Description"
// (such as "LineDisplay,PoleDisplay1,Pole display on COM3"). Without the file the list is empty.
using System;
using System.Collections;
using System.Configuration;
using System.IO;

namespace Microsoft.PointOfService
{
    /// <summary>A point-of-sale device the machine has a service object for.</summary>
    public class DeviceInfo
    {
        internal DeviceInfo(string type, string serviceObjectName, string description)
        {
            Type = type;
            ServiceObjectName = serviceObjectName;
            Description = description;
        }

        public string Type { get; }
        public string ServiceObjectName { get; }
        public string Description { get; }
    }

    /// <summary>A list of devices.</summary>
    public class DeviceCollection : ReadOnlyCollectionBase
    {
        public DeviceInfo this[int index] { get { return (DeviceInfo)InnerList[index]; } }

        public void CopyTo(DeviceInfo[] array, int index) { InnerList.CopyTo(array, index); }

        internal void Add(DeviceInfo device) { InnerList.Add(device); }
    }

    /// <summary>Finds the point-of-sale devices of the machine.</summary>
    public class PosExplorer
    {
        /// <summary>All devices.</summary>
        public DeviceCollection GetDevices() { return GetDevices(null); }

        /// <summary>The devices of one type (such as "CashDrawer" or "LineDisplay").</summary>
        public DeviceCollection GetDevices(string type)
        {
            DeviceCollection devices = new DeviceCollection();
            string folder = ConfigurationManager.AppSettings["DeviceFolder"];
            if (string.IsNullOrEmpty(folder)) folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices");
            string list = Path.Combine(folder, "posdevices.txt");
            if (!File.Exists(list)) return devices;
            foreach (string line in File.ReadAllLines(list))
            {
                string[] fields = line.Split(new[] { ',' }, 3);
                if (fields.Length < 3) continue;
                if (type == null || string.Equals(fields[0].Trim(), type, StringComparison.OrdinalIgnoreCase))
                    devices.Add(new DeviceInfo(fields[0].Trim(), fields[1].Trim(), fields[2].Trim()));
            }
            return devices;
        }
    }
}
