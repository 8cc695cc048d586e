// Stand-in for the two WMI classes of System.Management that DataLogger's UsbDevice uses (Mono's own
// System.Management throws NotImplementedException). There is no WMI here: the only device it knows is
// the simulated logger of stubs/LoggerDevice, which counts as attached while its memory file exists
// (the path in the environment variable LOGGER_MEMORY, or logger.mem in the working folder).
using System.Collections.Generic;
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
    /// Every 100 ms one poll, shared by all started watchers, looks for the simulated logger. When it has
    /// appeared since the last poll, EventArrived is raised on each started creation watcher; when it has
    /// gone, on each started deletion watcher. With one presence flag every change is seen once by both kinds.
    /// </summary>
    public class ManagementEventWatcher
    {
        private static readonly object _sync = new object();
        private static readonly List<ManagementEventWatcher> _started = new List<ManagementEventWatcher>();
        private static Timer _timer;
        private static bool _present;
        private readonly bool _creation;

        public event EventArrivedEventHandler EventArrived;

        public ManagementEventWatcher(string query)
        {
            _creation = query.IndexOf("creation", StringComparison.OrdinalIgnoreCase) >= 0;
        }

        public void Start()
        {
            lock (_sync)
            {
                if (_started.Contains(this)) return;
                _started.Add(this);
                if (_timer != null) return;
                _present = SimulatedLogger.Present;
                _timer = new Timer(Poll, null, 100, Timeout.Infinite);
            }
        }

        public void Stop()
        {
            lock (_sync)
            {
                _started.Remove(this);
                if (_started.Count > 0 || _timer == null) return;
                _timer.Dispose();
                _timer = null;
            }
        }

        // One poll at a time: the timer is set again only when the handlers have run.
        private static void Poll(object state)
        {
            List<ManagementEventWatcher> raise;
            lock (_sync)
            {
                if (_timer == null) return;
                bool present = SimulatedLogger.Present;
                bool changed = present != _present;
                _present = present;
                raise = changed ? _started.FindAll(w => w._creation == present) : new List<ManagementEventWatcher>();
            }
            foreach (ManagementEventWatcher watcher in raise)
            {
                EventArrivedEventHandler handler = watcher.EventArrived;
                if (handler != null) handler(watcher, new EventArrivedEventArgs());
            }
            lock (_sync)
            {
                if (_timer != null) _timer.Change(100, Timeout.Infinite);
            }
        }
    }
}
