/*
 * Handles admin sessions: Login turns Username, PasswordHash and ClientVersion into a string, and
 * every other call except GetChallengeHash and GetDaemonVersion takes a Token.
 */
using System.Data;

namespace LorlaLio.BF2.Server {
	public interface ISession {
		string Login(string Username, string PasswordHash, string ClientVersion);
		void Logout(string Token);
		void Tick(string Token);
		string[] GetRoles(string Token);
		DataSet GetProperties(string Token);
		void ChangePassword(string Token, string CurrentPasswordHash, string NewPasswordHash);
		DataSet GetList(string Token);
		string GetChallengeHash(string Username);
		string GetDaemonVersion();
        void DisconnectAdmin(string Token, string AdminName);
    }

}
