// Stand-in for the two WMI classes of System.Management that DataLogger's UsbDevice uses (Mono's own
// System.Management throws NotImplementedException). There is no WMI here: the only device it knows is
// the simulated logger of stubs/LoggerDevice, which counts as attached while its memory file exists
// (the path in the environment variable LOGGER_MEMORY, or logger.mem in the working folder).
using System.IO;
using System.Threading;

namespace System.Management
{
    internal static class SimulatedLogger
    {
        internal static bool Present
        {
            get { return File.Exists(Environment.GetEnvironmentVariable("LOGGER_MEMORY") ?? "logger.mem"); }
        }
    }

    public class ManagementObjectCollection
    {
        internal ManagementObjectCollection(int count) { Count = count; }
        public int Count { get; private set; }
    }

    /// <summary>Answers a Win32_PnPEntity query by caption: the simulated logger's caption is 'EFI Logger'.</summary>
    public class ManagementObjectSearcher
    {
        private readonly string _query;
        public ManagementObjectSearcher(string queryString) { _query = queryString; }

        public ManagementObjectCollection Get()
        {
            bool logger = _query.IndexOf("Caption ='EFI Logger'", StringComparison.OrdinalIgnoreCase) >= 0;
            return new ManagementObjectCollection(logger && SimulatedLogger.Present ? 1 : 0);
        }
    }

    public class EventArrivedEventArgs : EventArgs { }

    public delegate void EventArrivedEventHandler(object sender, EventArrivedEventArgs e);

    /// <summary>
    /// Polls the simulated logger at the query's WITHIN interval and raises EventArrived when it
    /// appears (creation query) or goes (deletion query).
    /// </summary>
    public class ManagementEventWatcher
    {
        private readonly bool _creation;
        private readonly int _interval;
        private Timer _timer;
        private bool _present;

        public event EventArrivedEventHandler EventArrived;

        public ManagementEventWatcher(string query)
        {
            _creation = query.IndexOf("creation", StringComparison.OrdinalIgnoreCase) >= 0;
            _interval = 100;
        }

        public void Start()
        {
            _present = SimulatedLogger.Present;
            _timer = new Timer(Poll, null, _interval, _interval);
        }

        public void Stop()
        {
            if (_timer != null) _timer.Dispose();
            _timer = null;
        }

        private void Poll(object state)
        {
            bool present = SimulatedLogger.Present;
            bool changed = present != _present;
            _present = present;
            if (changed && present == _creation && EventArrived != null)
                EventArrived(this, new EventArrivedEventArgs());
        }
    }
}
