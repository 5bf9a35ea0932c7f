// Stand-in for NetFwTypeLib, the COM type library of the Windows Firewall (hnetcfg.dll). Where
// there is no Windows Firewall (Mono on Linux) the manager answers as a machine without one: the
// firewall is off and every port is allowed; ports and programs that are opened or authorized are
// kept in the lists for the life of the program.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;

namespace NetFwTypeLib
{
    /// <summary>
    /// Only NET_FW_SCOPE_ALL is defined here; the Windows Firewall type library also has
    /// LOCAL_SUBNET, CUSTOM and MAX.
    /// </summary>
    public enum NET_FW_SCOPE_ { NET_FW_SCOPE_ALL = 0 }

    public enum NET_FW_IP_PROTOCOL_ { NET_FW_IP_PROTOCOL_TCP = 6, NET_FW_IP_PROTOCOL_UDP = 17, NET_FW_IP_PROTOCOL_ANY = 256 }

    /// <summary>
    /// V6 is missing here; the Windows Firewall enumeration has NET_FW_IP_VERSION_V6 (1) between V4
    /// and ANY.
    /// </summary>
    public enum NET_FW_IP_VERSION_ { NET_FW_IP_VERSION_V4 = 0, NET_FW_IP_VERSION_ANY = 2, NET_FW_IP_VERSION_MAX = 3 }

    /// <summary>A port opened in the firewall.</summary>
    public interface INetFwOpenPort
    {
        string Name { get; set; }
        int Port { get; set; }
        NET_FW_IP_PROTOCOL_ Protocol { get; set; }
        NET_FW_SCOPE_ Scope { get; set; }
        NET_FW_IP_VERSION_ IpVersion { get; set; }
        bool Enabled { get; set; }
    }

    /// <summary>A program allowed through the firewall.</summary>
    public interface INetFwAuthorizedApplication
    {
        string Name { get; set; }
        string ProcessImageFileName { get; set; }
        NET_FW_SCOPE_ Scope { get; set; }
        NET_FW_IP_VERSION_ IpVersion { get; set; }
        bool Enabled { get; set; }
    }

    /// <summary>
    /// Only Count, Add and enumeration are offered here; the Windows interfaces also have Remove
    /// and Item for both lists.
    /// </summary>
    public interface INetFwOpenPorts : IEnumerable
    {
        int Count { get; }
        void Add(INetFwOpenPort port);
    }

    public interface INetFwAuthorizedApplications : IEnumerable
    {
        int Count { get; }
        void Add(INetFwAuthorizedApplication app);
    }

    /// <summary>The firewall settings of the current profile.</summary>
    public interface INetFwProfile
    {
        bool FirewallEnabled { get; set; }
        INetFwOpenPorts GloballyOpenPorts { get; }
        INetFwAuthorizedApplications AuthorizedApplications { get; }
    }

    public interface INetFwPolicy
    {
        INetFwProfile CurrentProfile { get; }
    }

    public interface INetFwMgr
    {
        INetFwPolicy LocalPolicy { get; }
        void IsPortAllowed(string imageFileName, NET_FW_IP_VERSION_ ipVersion, int portNumber, string localAddress,
            NET_FW_IP_PROTOCOL_ ipProtocol, out object allowed, out object restricted);
    }

    public class NetFwOpenPort : INetFwOpenPort
    {
        public string Name { get; set; }
        public int Port { get; set; }
        public NET_FW_IP_PROTOCOL_ Protocol { get; set; } = NET_FW_IP_PROTOCOL_.NET_FW_IP_PROTOCOL_TCP;
        public NET_FW_SCOPE_ Scope { get; set; }
        public NET_FW_IP_VERSION_ IpVersion { get; set; } = NET_FW_IP_VERSION_.NET_FW_IP_VERSION_ANY;
        public bool Enabled { get; set; } = true;
    }

    public class NetFwAuthorizedApplication : INetFwAuthorizedApplication
    {
        public string Name { get; set; }
        public string ProcessImageFileName { get; set; }
        public NET_FW_SCOPE_ Scope { get; set; }
        public NET_FW_IP_VERSION_ IpVersion { get; set; } = NET_FW_IP_VERSION_.NET_FW_IP_VERSION_ANY;
        public bool Enabled { get; set; } = true;
    }

    class OpenPorts : INetFwOpenPorts
    {
        readonly List<INetFwOpenPort> ports = new List<INetFwOpenPort>();
        public int Count { get { return ports.Count; } }

        public void Add(INetFwOpenPort port)
        {
            ports.RemoveAll(p => p.Port == port.Port && p.Protocol == port.Protocol);
            ports.Add(port);
        }

        public IEnumerator GetEnumerator() { return ports.GetEnumerator(); }
    }

    class AuthorizedApplications : INetFwAuthorizedApplications
    {
        readonly List<INetFwAuthorizedApplication> apps = new List<INetFwAuthorizedApplication>();
        public int Count { get { return apps.Count; } }

        public void Add(INetFwAuthorizedApplication app)
        {
            apps.RemoveAll(a => string.Equals(a.ProcessImageFileName, app.ProcessImageFileName, StringComparison.OrdinalIgnoreCase));
            apps.Add(app);
        }

        public IEnumerator GetEnumerator() { return apps.GetEnumerator(); }
    }

    class Profile : INetFwProfile, INetFwPolicy
    {
        public bool FirewallEnabled { get; set; }
        public INetFwOpenPorts GloballyOpenPorts { get; } = new OpenPorts();
        public INetFwAuthorizedApplications AuthorizedApplications { get; } = new AuthorizedApplications();
        public INetFwProfile CurrentProfile { get { return this; } }
    }

    /// <summary>The firewall manager of this machine.</summary>
    public class NetFwMgr : INetFwMgr
    {
        /// <summary>
        /// One static profile is shared by every NetFwMgr and lives only in memory, whereas Windows
        /// keeps these settings in its firewall policy.
        /// </summary>
        static readonly Profile profile = new Profile();

        public INetFwPolicy LocalPolicy { get { return profile; } }

        /// <summary>A port is allowed when the firewall is off, or when it is open for the protocol or
        /// the program is authorized.</summary>
        public void IsPortAllowed(string imageFileName, NET_FW_IP_VERSION_ ipVersion, int portNumber, string localAddress,
            NET_FW_IP_PROTOCOL_ ipProtocol, out object allowed, out object restricted)
        {
            bool ok = !profile.FirewallEnabled
                || profile.GloballyOpenPorts.Cast<INetFwOpenPort>().Any(p => p.Enabled && p.Port == portNumber
                    && (p.Protocol == ipProtocol || p.Protocol == NET_FW_IP_PROTOCOL_.NET_FW_IP_PROTOCOL_ANY || ipProtocol == NET_FW_IP_PROTOCOL_.NET_FW_IP_PROTOCOL_ANY))
                || (imageFileName != null && profile.AuthorizedApplications.Cast<INetFwAuthorizedApplication>().Any(a => a.Enabled
                    && string.Equals(a.ProcessImageFileName, imageFileName, StringComparison.OrdinalIgnoreCase)));
            allowed = ok;
            // restricted is always false here; Windows reports through it whether an allowed port
            // is limited to a scope.
            restricted = false;
        }
    }
}
