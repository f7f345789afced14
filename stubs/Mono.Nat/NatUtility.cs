// Plain stand-in for Mono.Nat (UPnP / NAT-PMP router discovery and port mapping), written from its
// callers in 223 Misc/lsw.vb. A router is a device and is not rebuilt here: discovery finds no device,
// so DeviceFound is never raised and the callers keep going without a port map, as they do on a
// network without a UPnP router.
using System;
using System.IO;

namespace Mono.Nat
{
    public enum Protocol
    {
        Tcp = 0,
        Udp = 1
    }

    public class Mapping
    {
        public Mapping(Protocol protocol, int privatePort, int publicPort)
        {
            Protocol = protocol;
            PrivatePort = privatePort;
            PublicPort = publicPort;
        }

        public Protocol Protocol { get; }
        public int PrivatePort { get; }
        public int PublicPort { get; }
        public DateTime Expiration { get; set; }
    }

    public interface INatDevice
    {
        void CreatePortMap(Mapping mapping);
        void DeletePortMap(Mapping mapping);
        Mapping[] GetAllMappings();
        Mapping GetSpecificMapping(Protocol protocol, int publicPort);
    }

    public class DeviceEventArgs : EventArgs
    {
        public DeviceEventArgs(INatDevice device)
        {
            Device = device;
        }

        public INatDevice Device { get; }
    }

    public static class NatUtility
    {
        public static TextWriter Logger { get; set; }

        public static event EventHandler<DeviceEventArgs> DeviceFound;
        public static event EventHandler<DeviceEventArgs> DeviceLost;

        public static bool IsSearching { get; private set; }

        public static void StartDiscovery()
        {
            IsSearching = true;
            Logger?.WriteLine("Port-mapping discovery is not available in this build: no device will be found.");
        }

        public static void StopDiscovery()
        {
            IsSearching = false;
        }
    }
}
