using Microsoft.Win32;

namespace LorlaLio.BF2.Server.Util {
	/// <summary>
	/// Raised with the ProcessManager whose process started, and likewise on termination.
	/// </summary>
	public delegate void evtProcessStarted(ProcessManager p);
	public delegate void evtProcessTerminated(ProcessManager p);

	/// <summary>
	/// Watches a game server process and reports when it starts or terminates.
	/// </summary>
	public class ProcessManager {
		public event evtProcessStarted ProcessStarted;
		public event evtProcessTerminated ProcessTerminated;

		protected virtual void OnProcessStarted() {
			if (ProcessStarted != null)
				ProcessStarted(this);
		}

		protected virtual void OnProcessTerminated() {
			if (ProcessTerminated != null)
				ProcessTerminated(this);
		}
	}
}
