/*
 * Passes game settings and live round values to a Command that shares the given Connection, one
 * console request per call or per setting. GetGameInfo and SetGameInfo move a whole settings row
 * at once; the other methods read or set one value each, several of them by team number.
 */
using LorlaLio.BF2.Server.Data;
using LorlaLio.BF2.Server.RCON;

namespace LorlaLio.BF2.Server.Local
{
	/// <summary>
	/// Game settings and live game values straight through to the console; Token is unused.
	/// </summary>
	public class Game: IGame
	{
		private Command _cmd;

		public Game(Connection con)
		{
			_cmd = new Command(con);
		}

		public dsdGameInfo GetGameInfo(string Token)
		{
			// Several console reads plus a server snapshot; TimeLimit comes back in minutes, and
			// Mod is filled only when the snapshot has a row.
			return _cmd.GetGameInfo();
		}

		public void SetGameInfo(string Token, dsdGameInfo dsGameInfo)
		{
			// Only row 0 is sent, and only its non-empty columns, so a cleared cell leaves that
			// server setting as it is; TimeLimit goes out multiplied by 60.
			_cmd.SetGameInfo(dsGameInfo);
		}

		public void Say(string Token, string SayText)
		{
			_cmd.Say(SayText);
		}

		public int GetDefaultNumberOfTickets(string Token, int TeamNumber)
		{
			// Integer reads throw when the console reply is not a plain number.
			return _cmd.GetDefaultNumberOfTickets(TeamNumber);
		}

		public int GetCurrentTickets(string Token, int TeamNumber)
		{
			return _cmd.GetCurrentTickets(TeamNumber);
		}

		public void SetCurrentTickets(string Token, int TeamNumber, int TicketCount)
		{
			_cmd.SetCurrentTickets(TeamNumber, TicketCount);
		}

		public int GetEndingTicketLoss(string Token)
		{
			return _cmd.GetEndingTicketLoss();
		}

		public void SetEndingTicketLoss(string Token, int LossPerMin)
		{
			_cmd.SetEndingTicketLoss(LossPerMin);
		}

		public int GetSupplyDropHeight(string Token)
		{
			return _cmd.GetSupplyDropHeight();
		}

		public void SetSupplyDropHeight(string Token, int Height)
		{
			_cmd.SetSupplyDropHeight(Height);
		}

		public int GetTimeToNextAIWave(string Token)
		{
			return _cmd.GetTimeToNextAIWave();
		}

		public void SetTimeToNextAIWave(string Token, int WaveTime)
		{
			_cmd.SetTimeToNextAIWave(WaveTime);
		}

		public int GetTeamTicketLoss(string Token, int TeamNumber)
		{
			return _cmd.GetTeamTicketLoss(TeamNumber);
		}

		public void SetTeamTicketLoss(string Token, int TeamNumber, int TicketLossPerMin)
		{
			_cmd.SetTeamTicketLoss(TeamNumber, TicketLossPerMin);
		}

		public string GetTeamFlag(string Token, int TeamNumber)
		{
			return _cmd.GetTeamFlag(TeamNumber);
		}

		public string GetTeamLanguage(string Token, int TeamNumber)
		{
			return _cmd.GetTeamLanguage(TeamNumber);
		}

		public string GetTeamName(string Token, int TeamNumber)
		{
			return _cmd.GetTeamName(TeamNumber);
		}

		public bool GetAutoBalanceTeam(string Token)
		{
			return _cmd.GetAutoBalanceTeam();
		}

		public void SetAutoBalanceTeam(string Token, bool AutoBalanceTeam)
		{
			_cmd.SetAutoBalanceTeam(AutoBalanceTeam);
		}
	}
}
