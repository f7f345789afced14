// Replacement for the SharpPcap 4.x capture API (namespace SharpPcap), written from its caller
// 226 PacketManager.vb: the device list, opening a device with a filter, packet arrival events with a
// RawCapture, statistics. Every call hands on to a SharpPcap 6.3.1 device.
extern alias pcap;
using System;
using System.Collections;
using System.Collections.Generic;
using Real = pcap::SharpPcap;

namespace SharpPcap
{
    public enum DeviceMode { Normal = 0, Promiscuous = 1 }

    public class PcapException : Exception
    {
        public PcapException(string message, Exception inner) : base(message, inner) { }
    }

    public class PosixTimeval
    {
        internal PosixTimeval(DateTime date) { Date = date; }
        public DateTime Date { get; }
    }

    public class RawCapture
    {
        internal RawCapture(Real.RawCapture raw)
        {
            LinkLayerType = raw.LinkLayerType;
            Data = raw.Data;
            Timeval = new PosixTimeval(raw.Timeval.Date);
        }
        public PacketDotNet.LinkLayers LinkLayerType { get; }
        public byte[] Data { get; }
        public PosixTimeval Timeval { get; }
    }

    public class CaptureEventArgs : EventArgs
    {
        internal CaptureEventArgs(RawCapture packet, ICaptureDevice device) { Packet = packet; Device = device; }
        public RawCapture Packet { get; }
        public ICaptureDevice Device { get; }
    }

    public delegate void PacketArrivalEventHandler(object sender, CaptureEventArgs e);

    public interface ICaptureStatistics
    {
        uint ReceivedPackets { get; }
        uint DroppedPackets { get; }
    }

    public interface ICaptureDevice
    {
        string Name { get; }
        string Description { get; }
        bool Started { get; }
        string Filter { get; set; }
        ICaptureStatistics Statistics { get; }
        event PacketArrivalEventHandler OnPacketArrival;
        void Open(DeviceMode mode);
        void StartCapture();
        void StopCapture();
        void Close();
    }

    public sealed class CaptureDeviceList : IEnumerable<ICaptureDevice>
    {
        private static CaptureDeviceList _instance;
        private readonly List<ICaptureDevice> _devices = new List<ICaptureDevice>();

        private CaptureDeviceList()
        {
            foreach (Real.ILiveDevice device in Call(() => Real.CaptureDeviceList.Instance))
                _devices.Add(new CaptureDevice(device));
        }

        /// <summary>The machine's capture devices, read once.</summary>
        public static CaptureDeviceList Instance => _instance ?? (_instance = new CaptureDeviceList());

        public IEnumerator<ICaptureDevice> GetEnumerator() => _devices.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();

        internal static T Call<T>(Func<T> call)
        {
            try { return call(); }
            catch (Real.PcapException ex) { throw new PcapException(ex.Message, ex); }
        }
    }

    internal sealed class CaptureDevice : ICaptureDevice
    {
        private readonly Real.ILiveDevice _device;

        internal CaptureDevice(Real.ILiveDevice device)
        {
            _device = device;
            _device.OnPacketArrival += (object sender, Real.PacketCapture e) =>
                OnPacketArrival?.Invoke(this, new CaptureEventArgs(new RawCapture(e.GetPacket()), this));
        }

        public event PacketArrivalEventHandler OnPacketArrival;
        public string Name => _device.Name;
        public string Description => _device.Description;
        public bool Started => _device.Started;
        public string Filter { get => _device.Filter; set => CaptureDeviceList.Call(() => _device.Filter = value); }
        public ICaptureStatistics Statistics => new Stats(CaptureDeviceList.Call(() => _device.Statistics));

        public void Open(DeviceMode mode) => CaptureDeviceList.Call(() =>
        {
            Real.CaptureDeviceExtensions.Open(_device, mode == DeviceMode.Promiscuous ? Real.DeviceModes.Promiscuous : Real.DeviceModes.None, 1000);
            return true;
        });
        public void StartCapture() => CaptureDeviceList.Call(() => { _device.StartCapture(); return true; });
        public void StopCapture() => CaptureDeviceList.Call(() => { _device.StopCapture(); return true; });
        public void Close() => _device.Close();

        private sealed class Stats : ICaptureStatistics
        {
            private readonly Real.ICaptureStatistics _statistics;
            internal Stats(Real.ICaptureStatistics statistics) { _statistics = statistics; }
            public uint ReceivedPackets => _statistics.ReceivedPackets;
            public uint DroppedPackets => _statistics.DroppedPackets;
        }
    }
}
