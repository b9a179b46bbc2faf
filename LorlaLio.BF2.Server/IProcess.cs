/*
 * Starts, shuts down, restarts and queries the server process, each taking a Token.
 */
namespace LorlaLio.BF2.Server {
	public interface IProcess {
		bool IsRunning(string Token);
		void Shutdown(string Token);
		void Restart(string Token);
		void Start(string Token);
	}

}
