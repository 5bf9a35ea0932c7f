// Stand-in for Microsoft POS for .NET (Microsoft.PointOfService). POS for .NET finds the service
// objects of the point-of-sale devices installed on Windows; where it runs without them (Mono on
// Linux) there are none, so the device list is empty.
using System;
using System.Collections;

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
    }

    /// <summary>Finds the point-of-sale devices of the machine.</summary>
    public class PosExplorer
    {
        /// <summary>All devices. No service objects are installed where POS for .NET is absent.</summary>
        public DeviceCollection GetDevices() { return new DeviceCollection(); }

        /// <summary>The devices of one type (such as "CashDrawer" or "LineDisplay").</summary>
        public DeviceCollection GetDevices(string type) { return new DeviceCollection(); }
    }
}
