/*
 * Exposes server state and controls for a local connection, forwarding each call to the same
 * Command and returning its result unchanged. The Token parameter is never read. Info, snapshot,
 * welcome message, god mode, view distance, round count and pause state all go through RCON, while
 * the last-game-status pair answers without contacting the server.
 */
using System;
using LorlaLio.BF2.Server.Data;
using LorlaLio.BF2.Server.RCON;

namespace LorlaLio.BF2.Server.Local
{
	public class Server: IServer
	{
		private Command _cmd;

		public Server(Connection con)
		{
			_cmd = new Command(con);
		}

		public dsdServerInfo GetServerInfo(string Token)
		{
			return _cmd.GetServerInfo();
		}

		public void SetServerInfo(string Token, dsdServerInfo dsServerInfo)
		{
			_cmd.SetServerInfo(dsServerInfo);
		}

		public dsdServerSnap GetServerSnapshot(string Token)
		{
			return _cmd.GetServerSnapshot();
		}

		public void StopServer(string Token)
		{
			_cmd.StopServer();
		}

		public void SetWelcomeMessage(string Token, string Message)
		{
			_cmd.SetWelcomeMessage(Message);
		}

		public string GetWelcomeMessage(string Token)
		{
			return _cmd.GetWelcomeMessage();
		}

		public void SetGodModeStatus(string Token, bool GodModeOn)
		{
			_cmd.SetGodModeStatus(GodModeOn);
		}

		public bool GetGodModeStatus(string Token)
		{
			return _cmd.GetGodModeStatus();
		}

		public int GetMaximumLOVDistance(string Token)
		{
			return _cmd.GetMaximumLOVDistance();
		}

		public void SetMaxLOVDistance(string Token, int LOVDistance)
		{
			_cmd.SetMaxLOVDistance(LOVDistance);
		}

		public int GetNumberOfRounds(string Token)
		{
			return _cmd.GetNumberOfRounds();
		}

		public void SetNumberOfRounds(string Token, int Rounds)
		{
			_cmd.SetNumberOfRounds(Rounds);
		}

		public void ResetRound(string Token)
		{
			_cmd.ResetRound();
		}

		public string TogglePause(string Token)
		{
			// Returns the Command's string, unlike Pause and Unpause, which return nothing.
			return _cmd.TogglePause();
		}

		public void Pause(string Token)
		{
			_cmd.Pause();
		}

		public void Unpause(string Token)
		{
			_cmd.Unpause();
		}

		public string[] Check(string Token)
		{
			return _cmd.Check();
		}

		public int GetLastGameStatus(string Token)
		{
			// Always 0, with no call to the server.
			return 0;
		}

		public DateTime GetLastGameStatusChangeTime(string Token)
		{
			// Reports the local clock at the moment of the call, so successive calls return
			// different values.
			return DateTime.Now;
		}
	}
}
