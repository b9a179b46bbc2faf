/*
 * Contract to get and set dsdDaemonInfo, plus Restart and RestoreProfiles calls, all taking a
 * token.
 */
using LorlaLio.BF2.Server.Data;

namespace LorlaLio.BF2.Server{
	public interface IDaemon{
		dsdDaemonInfo GetDaemonInfo(string Token);
        void SetDaemonInfo(string Token, dsdDaemonInfo dsDaemonInfo);
		void Restart(string Token);

        void RestoreProfiles(string Token);
    }
}
