/*
 * Contract for reading and changing game settings: the whole dsdGameInfo dataset, plus single
 * values such as per-team tickets and ticket loss, team flag, language and name, ending ticket
 * loss, supply drop height, AI wave timing and team auto-balance. Every call takes a token first,
 * and the per-team calls also take an integer team number.
 */
using LorlaLio.BF2.Server.Data;

namespace LorlaLio.BF2.Server{
	public interface IGame{
		dsdGameInfo GetGameInfo(string Token);
		void SetGameInfo(string Token, dsdGameInfo dsGameInfo);
		void Say(string Token, string SayText);
		int GetDefaultNumberOfTickets(string Token, int TeamNumber);
		int GetCurrentTickets(string Token, int TeamNumber);
		void SetCurrentTickets(string Token, int TeamNumber, int TicketCount);
		int GetEndingTicketLoss(string Token);
		void SetEndingTicketLoss(string Token, int LossPerMin);
		int GetSupplyDropHeight(string Token);
		void SetSupplyDropHeight(string Token, int Height);
		int GetTimeToNextAIWave(string Token);
		void SetTimeToNextAIWave(string Token, int WaveTime);
		int GetTeamTicketLoss(string Token, int TeamNumber);
		void SetTeamTicketLoss(string Token, int TeamNumber, int TicketLossPerMin);
		string GetTeamFlag(string Token, int TeamNumber);
		string GetTeamLanguage(string Token, int TeamNumber);
		string GetTeamName(string Token, int TeamNumber);
		bool GetAutoBalanceTeam(string Token);
		void SetAutoBalanceTeam(string Token, bool AutoBalanceTeam);
	}
}
