/*
 * Declares server-wide state and controls: info and snapshot retrieval, welcome message, god mode,
 * LOV distance, round count and reset, pausing, and status checks; every method takes a Token
 * first.
 */
using System;


namespace LorlaLio.BF2.Server {
	using LorlaLio.BF2.Server.Data;
	
	public interface IServer {
		dsdServerInfo GetServerInfo(string Token);
		void SetServerInfo(string Token, dsdServerInfo dsServerInfo);
		dsdServerSnap GetServerSnapshot(string Token);
		void StopServer(string Token);

		void SetWelcomeMessage(string Token, string Message);
		string GetWelcomeMessage(string Token);

		void SetGodModeStatus(string Token, bool GodModeOn);
		bool GetGodModeStatus(string Token);

		int GetMaximumLOVDistance(string Token);
		void SetMaxLOVDistance(string Token, int LOVDistance);

		int GetNumberOfRounds(string Token);
		void SetNumberOfRounds(string Token, int Rounds);
		void ResetRound(string Token);

		/// <summary>
		/// Unlike Pause and Unpause, which return nothing, TogglePause returns a string.
		/// </summary>
		string TogglePause(string Token);
		void Pause(string Token);
		void Unpause(string Token);

		string[] Check(string Token);
		/// <summary>
		/// The status comes back as an int; GetLastGameStatusChangeTime gives the matching
		/// DateTime.
		/// </summary>
		int GetLastGameStatus(string Token);
		DateTime GetLastGameStatusChangeTime(string Token);
	}

}
