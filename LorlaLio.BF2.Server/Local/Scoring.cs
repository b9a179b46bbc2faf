/*
 * Reads and writes the server's scoring settings as a dsdScoreInfo object by forwarding each call
 * to one RCON Command.
 */
using LorlaLio.BF2.Server.Data;
using LorlaLio.BF2.Server.RCON;

namespace LorlaLio.BF2.Server.Local
{
	public class Scoring: IScoring
	{
		private Command _cmd;

		public Scoring(Connection con)
		{
			_cmd = new Command(con);
		}

		public dsdScoreInfo GetScoreInfo(string Token)
		{
			return _cmd.GetScoreInfo();
		}

		public void SetScoreInfo(string Token, dsdScoreInfo dsScoreInfo)
		{
			_cmd.SetScoreInfo(dsScoreInfo);
		}
	}
}
