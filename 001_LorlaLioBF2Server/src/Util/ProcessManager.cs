using Microsoft.Win32;

namespace LorlaLio.BF2.Server.Util {
	/// <summary>
	/// Raised with the ProcessManager whose process started, and likewise on termination.
	/// </summary>
	public delegate void evtProcessStarted(ProcessManager p);
	public delegate void evtProcessTerminated(ProcessManager p);
}
