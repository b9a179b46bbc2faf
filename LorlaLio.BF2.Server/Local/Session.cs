/*
 * Handles session calls for a direct connection. Login only records the admin name on the Command,
 * and logout disconnects it. The token, role, password, list and property calls do nothing or
 * return null.
 */
using System.Data;
using LorlaLio.BF2.Server.Data;
using LorlaLio.BF2.Server.RCON;

namespace LorlaLio.BF2.Server.Local
{
	public class Session: ISession
	{
		private Command _cmd;

		public Session(Connection con)
		{
			_cmd = new Command(con);
		}

		public string Login (string Username, string PasswordHash, string ClientVersion)
		{
			_cmd.SetAdminName(Username);
			// Returns null rather than a token; the other methods never read Token.
			return null;
		}

		public void Logout (string Token)
		{
			_cmd.Disconnect();
		}

		public void Tick (string Token)
		{
		}

		public string[] GetRoles(string Token)
		{
			return null;
		}

		public void ChangePassword(string Token, string CurrentPasswordHash, string NewPasswordHash)
		{
		}

		public DataSet GetList(string Token)
		{
			return null;
		}

		public string GetChallengeHash(string Username)
		{
			return null;
		}

		public DataSet GetProperties(string Token)
		{
			return null;
		}

		public string GetDaemonVersion()
		{
			// An empty string, not null, unlike the other getters here.
			return "";
		}

		public void DisconnectAdmin(string Token, string AdminName)
		{

		}
	}
}
