// Plain stand-in for the Windows Firewall type library (HNetCfg objects), written from its callers in
// 223 Misc/lsw.vb. There is no COM here: each class carries the ProgId (and, for the manager, the CLSID)
// that the callers create it by, so that a ProgId lookup over the loaded program makes it. The host's
// firewall is not touched: rules, open ports and allowed programs are kept in this process only, and
// the profile reports the firewall as off until something switches it on.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;

namespace NetFwTypeLib
{
    public enum NET_FW_ACTION_
    {
        NET_FW_ACTION_BLOCK = 0,
        NET_FW_ACTION_ALLOW = 1
    }

    public enum NET_FW_RULE_DIRECTION_
    {
        NET_FW_RULE_DIR_IN = 1,
        NET_FW_RULE_DIR_OUT = 2
    }

    public enum NET_FW_SCOPE_
    {
        NET_FW_SCOPE_ALL = 0,
        NET_FW_SCOPE_LOCAL_SUBNET = 1,
        NET_FW_SCOPE_CUSTOM = 2
    }

    public enum NET_FW_IP_VERSION_
    {
        NET_FW_IP_VERSION_V4 = 0,
        NET_FW_IP_VERSION_V6 = 1,
        NET_FW_IP_VERSION_ANY = 2
    }

    public enum NET_FW_IP_PROTOCOL_
    {
        NET_FW_IP_PROTOCOL_TCP = 6,
        NET_FW_IP_PROTOCOL_UDP = 17,
        NET_FW_IP_PROTOCOL_ANY = 256
    }

    public interface INetFwRule
    {
        string Name { get; set; }
        string ApplicationName { get; set; }
        NET_FW_ACTION_ Action { get; set; }
        NET_FW_RULE_DIRECTION_ Direction { get; set; }
        int Protocol { get; set; }
        string LocalAddresses { get; set; }
        string RemoteAddresses { get; set; }
        string LocalPorts { get; set; }
        object InterfaceTypes { get; set; }
        string Grouping { get; set; }
        bool Enabled { get; set; }
    }

    public interface INetFwRules : IEnumerable
    {
        void Add(INetFwRule rule);
        void Remove(string name);
        INetFwRule Item(string name);
    }

    public interface INetFwPolicy2
    {
        INetFwRules Rules { get; }
    }

    public interface INetFwOpenPort
    {
        string Name { get; set; }
        int Port { get; set; }
        NET_FW_SCOPE_ Scope { get; set; }
        NET_FW_IP_PROTOCOL_ Protocol { get; set; }
        NET_FW_IP_VERSION_ IpVersion { get; set; }
        bool Enabled { get; set; }
    }

    public interface INetFwOpenPorts : IEnumerable
    {
        void Add(INetFwOpenPort port);
    }

    public interface INetFwAuthorizedApplication
    {
        string Name { get; set; }
        string ProcessImageFileName { get; set; }
        NET_FW_SCOPE_ Scope { get; set; }
        NET_FW_IP_VERSION_ IpVersion { get; set; }
        bool Enabled { get; set; }
    }

    public interface INetFwAuthorizedApplications : IEnumerable
    {
        void Add(INetFwAuthorizedApplication app);
        void Remove(string imageFileName);
    }

    public interface INetFwProfile
    {
        bool FirewallEnabled { get; set; }
        INetFwAuthorizedApplications AuthorizedApplications { get; }
        INetFwOpenPorts GloballyOpenPorts { get; }
    }

    public interface INetFwPolicy
    {
        INetFwProfile CurrentProfile { get; }
    }

    public interface INetFwMgr
    {
        INetFwPolicy LocalPolicy { get; }
    }

    [ProgId("HNetCfg.FWRule")]
    public class FwRule : INetFwRule
    {
        public string Name { get; set; }
        public string ApplicationName { get; set; }
        public NET_FW_ACTION_ Action { get; set; } = NET_FW_ACTION_.NET_FW_ACTION_ALLOW;
        public NET_FW_RULE_DIRECTION_ Direction { get; set; } = NET_FW_RULE_DIRECTION_.NET_FW_RULE_DIR_IN;
        public int Protocol { get; set; } = (int)NET_FW_IP_PROTOCOL_.NET_FW_IP_PROTOCOL_ANY;
        public string LocalAddresses { get; set; }
        public string RemoteAddresses { get; set; }
        public string LocalPorts { get; set; }
        public object InterfaceTypes { get; set; }
        public string Grouping { get; set; }
        public bool Enabled { get; set; }
    }

    [ProgId("HNetCfg.FWOpenPort")]
    public class FwOpenPort : INetFwOpenPort
    {
        public string Name { get; set; }
        public int Port { get; set; }
        public NET_FW_SCOPE_ Scope { get; set; }
        public NET_FW_IP_PROTOCOL_ Protocol { get; set; } = NET_FW_IP_PROTOCOL_.NET_FW_IP_PROTOCOL_TCP;
        public NET_FW_IP_VERSION_ IpVersion { get; set; } = NET_FW_IP_VERSION_.NET_FW_IP_VERSION_ANY;
        public bool Enabled { get; set; }
    }

    [ProgId("HNetCfg.FwAuthorizedApplication")]
    public class FwAuthorizedApplication : INetFwAuthorizedApplication
    {
        public string Name { get; set; }
        public string ProcessImageFileName { get; set; }
        public NET_FW_SCOPE_ Scope { get; set; }
        public NET_FW_IP_VERSION_ IpVersion { get; set; } = NET_FW_IP_VERSION_.NET_FW_IP_VERSION_ANY;
        public bool Enabled { get; set; }
    }

    /// <summary>The rules of this process; every policy object sees the same list.</summary>
    internal class FwRules : INetFwRules
    {
        internal static readonly FwRules Shared = new FwRules();
        private readonly List<INetFwRule> _rules = new List<INetFwRule>();

        public void Add(INetFwRule rule)
        {
            lock (_rules) _rules.Add(rule);
        }

        // Removes one rule of that name; an unknown name removes nothing.
        public void Remove(string name)
        {
            lock (_rules)
            {
                int index = _rules.FindIndex(r => string.Equals(r.Name, name, StringComparison.OrdinalIgnoreCase));
                if (index >= 0) _rules.RemoveAt(index);
            }
        }

        public INetFwRule Item(string name)
        {
            lock (_rules)
            {
                INetFwRule rule = _rules.FirstOrDefault(r => string.Equals(r.Name, name, StringComparison.OrdinalIgnoreCase));
                if (rule == null) throw new FileNotFoundException("No firewall rule is named " + name + ".");
                return rule;
            }
        }

        // Enumerates a copy, so that callers may remove rules while they walk the list.
        public IEnumerator GetEnumerator()
        {
            lock (_rules) return _rules.ToArray().GetEnumerator();
        }
    }

    [ProgId("HNetCfg.FWPolicy2")]
    public class FwPolicy2 : INetFwPolicy2
    {
        public INetFwRules Rules => FwRules.Shared;
    }

    internal class FwOpenPorts : INetFwOpenPorts
    {
        private readonly List<INetFwOpenPort> _ports = new List<INetFwOpenPort>();

        public void Add(INetFwOpenPort port)
        {
            lock (_ports) _ports.Add(port);
        }

        public IEnumerator GetEnumerator()
        {
            lock (_ports) return _ports.ToArray().GetEnumerator();
        }
    }

    internal class FwAuthorizedApplications : INetFwAuthorizedApplications
    {
        private readonly List<INetFwAuthorizedApplication> _apps = new List<INetFwAuthorizedApplication>();

        public void Add(INetFwAuthorizedApplication app)
        {
            lock (_apps) _apps.Add(app);
        }

        public void Remove(string imageFileName)
        {
            lock (_apps) _apps.RemoveAll(a => string.Equals(a.ProcessImageFileName, imageFileName, StringComparison.OrdinalIgnoreCase));
        }

        public IEnumerator GetEnumerator()
        {
            lock (_apps) return _apps.ToArray().GetEnumerator();
        }
    }

    internal class FwProfile : INetFwProfile
    {
        internal static readonly FwProfile Current = new FwProfile();

        public bool FirewallEnabled { get; set; }
        public INetFwAuthorizedApplications AuthorizedApplications { get; } = new FwAuthorizedApplications();
        public INetFwOpenPorts GloballyOpenPorts { get; } = new FwOpenPorts();
    }

    internal class FwPolicy : INetFwPolicy
    {
        public INetFwProfile CurrentProfile => FwProfile.Current;
    }

    [ProgId("HNetCfg.FwMgr")]
    [Guid("304CE942-6E39-40D8-943A-B913C40C9CD4")]
    public class FwMgr : INetFwMgr
    {
        public INetFwPolicy LocalPolicy { get; } = new FwPolicy();
    }
}
