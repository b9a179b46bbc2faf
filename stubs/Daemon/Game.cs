// Stand-in for the 2142cc daemon (see Program.cs): the game-facing services. Each checks the
// token (and the role where the client gates the action by one), then hands the call to the
// library's Local adapter over the daemon's one RCON link to the stand-in game server.
using System;
using System.Data;
using System.Linq;
using LorlaLio.BF2.Server;
using LorlaLio.BF2.Server.Data;
using LorlaLio.BF2.Server.RCON;
using L = LorlaLio.BF2.Server.Local;

namespace Daemon {
	/// <summary>
	/// The services share no fields of their own. Session and status state lives in State, and each
	/// service holds only its Local adapter, built over the one Connection it is given when
	/// published. A missing right throws PermissionException before the adapter is called, so a
	/// refused call never reaches the game server.
	/// </summary>
	public class GameSvc : Svc, IGame {
		readonly IGame _g;
		public GameSvc(Connection con) { _g = new L.Game(con); }
		public dsdGameInfo GetGameInfo(string Token) { State.User(Token); return _g.GetGameInfo(Token); }
		public void SetGameInfo(string Token, dsdGameInfo dsGameInfo) { State.User(Token, "r_EditBF2Settings"); _g.SetGameInfo(Token, dsGameInfo); }
		public void Say(string Token, string SayText) { State.User(Token); _g.Say(Token, SayText); }
		public int GetDefaultNumberOfTickets(string Token, int TeamNumber) { State.User(Token); return _g.GetDefaultNumberOfTickets(Token, TeamNumber); }
		public int GetCurrentTickets(string Token, int TeamNumber) { State.User(Token); return _g.GetCurrentTickets(Token, TeamNumber); }
		public void SetCurrentTickets(string Token, int TeamNumber, int TicketCount) { State.User(Token, "r_EditBF2Settings"); _g.SetCurrentTickets(Token, TeamNumber, TicketCount); }
		public int GetEndingTicketLoss(string Token) { State.User(Token); return _g.GetEndingTicketLoss(Token); }
		public void SetEndingTicketLoss(string Token, int LossPerMin) { State.User(Token, "r_EditBF2Settings"); _g.SetEndingTicketLoss(Token, LossPerMin); }
		public int GetSupplyDropHeight(string Token) { State.User(Token); return _g.GetSupplyDropHeight(Token); }
		public void SetSupplyDropHeight(string Token, int Height) { State.User(Token, "r_EditBF2Settings"); _g.SetSupplyDropHeight(Token, Height); }
		public int GetTimeToNextAIWave(string Token) { State.User(Token); return _g.GetTimeToNextAIWave(Token); }
		public void SetTimeToNextAIWave(string Token, int WaveTime) { State.User(Token, "r_EditBF2Settings"); _g.SetTimeToNextAIWave(Token, WaveTime); }
		public int GetTeamTicketLoss(string Token, int TeamNumber) { State.User(Token); return _g.GetTeamTicketLoss(Token, TeamNumber); }
		public void SetTeamTicketLoss(string Token, int TeamNumber, int TicketLossPerMin) { State.User(Token, "r_EditBF2Settings"); _g.SetTeamTicketLoss(Token, TeamNumber, TicketLossPerMin); }
		public string GetTeamFlag(string Token, int TeamNumber) { State.User(Token); return _g.GetTeamFlag(Token, TeamNumber); }
		public string GetTeamLanguage(string Token, int TeamNumber) { State.User(Token); return _g.GetTeamLanguage(Token, TeamNumber); }
		public string GetTeamName(string Token, int TeamNumber) { State.User(Token); return _g.GetTeamName(Token, TeamNumber); }
		public bool GetAutoBalanceTeam(string Token) { State.User(Token); return _g.GetAutoBalanceTeam(Token); }
		public void SetAutoBalanceTeam(string Token, bool AutoBalanceTeam) { State.User(Token); _g.SetAutoBalanceTeam(Token, AutoBalanceTeam); }
	}

	/// <summary>
	/// A map change through the daemon is logged as type 6, on which clients show the next map.
	/// </summary>
	public class MapSvc : Svc, IMap {
		readonly IMap _m;
		public MapSvc(Connection con) { _m = new L.Map(con); }

		/// <summary>
		/// The server's running list while it runs, and as available maps the levels installed
		/// beside the game server, whether or not it runs: maps.xml in the daemon's folder
		/// (AvailMapList rows, as in the client's Maps.xml), else the client's Maps.xml that ships
		/// beside the stand-in.
		/// </summary>
		public dsdMapInfo GetMapList(string Token) {
			State.User(Token);
			dsdMapInfo ds = State.Running ? _m.GetMapList(Token) : new dsdMapInfo();
			string file = System.IO.Path.Combine(LorlaLio.BF2.Server.Util.Path.RootPath, "maps.xml");
			if (!System.IO.File.Exists(file))
				file = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Maps.xml");
			if (System.IO.File.Exists(file)) {
				dsdMapInfo installed = new dsdMapInfo();
				installed.ReadXml(file);
				ds.Merge(installed.AvailMapList);
				ds.AcceptChanges();
			}
			return ds;
		}

		public void SetNextMap(string Token, int MapIndex) { State.User(Token, "r_ChangeMap"); _m.SetNextMap(Token, MapIndex); }
		public int GetNextMap(string Token) { State.User(Token); return _m.GetNextMap(Token); }
		public int GetCurrentMap(string Token) { State.User(Token); return _m.GetCurrentMap(Token); }
		public void RunNextLevel(string Token) { string u = State.User(Token, "r_ChangeMap"); _m.RunNextLevel(Token); State.AddLog(6, "Next level run", u); }
		public void RestartMap(string Token) { State.User(Token); _m.RestartMap(Token); }
		public void AppendMap(string Token, string MapName, string GameMode, int MaxPlayers) { State.User(Token, "r_EditMapList"); _m.AppendMap(Token, MapName, GameMode, MaxPlayers); }
		public void ClearMaplist(string Token) { State.User(Token, "r_EditMapList"); _m.ClearMaplist(Token); }
		public void SaveMaplist(string Token) { State.User(Token, "r_EditMapList"); _m.SaveMaplist(Token); }
		public void LoadMaplist(string Token) { State.User(Token, "r_EditMapList"); _m.LoadMaplist(Token); }
		public void RemoveMap(string Token, int MapIndex) { State.User(Token, "r_EditMapList"); _m.RemoveMap(Token, MapIndex); }
		public void ChangeMap(string Token, int MapIndex) { string u = State.User(Token, "r_ChangeMap"); _m.ChangeMap(Token, MapIndex); State.AddLog(6, "Map changed to index " + MapIndex, u); }
		public void ChangeMapByName(string Token, string MapName, string GPM, string MaxPlayers) { string u = State.User(Token, "r_ChangeMap"); _m.ChangeMapByName(Token, MapName, GPM, MaxPlayers); State.AddLog(6, "Map changed to " + MapName, u); }
	}

	public class PlayerSvc : Svc, IPlayer {
		readonly IPlayer _p;
		public PlayerSvc(Connection con) { _p = new L.Player(con); }
		public dsdPlayerList GetPlayerList(string Token) { State.User(Token); return _p.GetPlayerList(Token); }
		public void KickPlayerByID(string Token, int PlayerID) { State.User(Token, "r_Kick"); _p.KickPlayerByID(Token, PlayerID); }
		public void PBKickPlayer(string Token, string PlayerName, int Minutes, string Reason, string PrivateReason, int PBID) { State.User(Token, "r_Kick"); _p.PBKickPlayer(Token, PlayerName, Minutes, Reason, PrivateReason, PBID); }
		public void KickPlayerByName(string Token, string PlayerName) { State.User(Token, "r_Kick"); _p.KickPlayerByName(Token, PlayerName); }
		public void BanPlayerByID(string Token, int PlayerID, string BanTime, string Reason) { State.User(Token, "r_Ban"); _p.BanPlayerByID(Token, PlayerID, BanTime, Reason); }
		public void BanPlayerByKey(string Token, int PlayerID, string BanTime, string Reason) { State.User(Token, "r_Ban"); _p.BanPlayerByKey(Token, PlayerID, BanTime, Reason); }
		public string UnBanPlayer(string Token, string CDKeyHash) { State.User(Token, "r_ManageBanList"); return _p.UnBanPlayer(Token, CDKeyHash); }
		public string[] GetBannedKeys(string Token) { State.User(Token); return _p.GetBannedKeys(Token); }
		public string[] GetBannedAddresses(string Token) { State.User(Token); return _p.GetBannedAddresses(Token); }
		public void ClearBanList(string Token) { State.User(Token, "r_ManageBanList"); _p.ClearBanList(Token); }
		public void SwitchPlayer(string Token, int PlayerID) { State.User(Token); _p.SwitchPlayer(Token, PlayerID); }
		public void KillPlayer(string Token, int PlayerID) { State.User(Token); _p.KillPlayer(Token, PlayerID); }
		public void FlingPlayer(string Token, int PlayerID, int Height) { State.User(Token); _p.FlingPlayer(Token, PlayerID, Height); }
		public string GetBanHistory(string Token) { State.User(Token); return _p.GetBanHistory(Token); }
		public void SaveBanListXMLFile(string Token, DataSet ds) { State.User(Token, "r_ManageBanList"); _p.SaveBanListXMLFile(Token, ds); }
		public DataSet GetBanListXMLFile(string Token) { State.User(Token); return _p.GetBanListXMLFile(Token); }
		public bool MMAddBan(string Token, string Hash, string Name, string IP, string byAdmin, string Reason, string ProfileID, string Period, string BanMethod) { State.User(Token, "r_ManageBanList"); return _p.MMAddBan(Token, Hash, Name, IP, byAdmin, Reason, ProfileID, Period, BanMethod); }
		public bool MMEditBan(string Token, string OrigHash, string newHash, string Name, string IP, string byAdmin, string Reason, string ProfileID, string Period, string BanMethod) { State.User(Token, "r_ManageBanList"); return _p.MMEditBan(Token, OrigHash, newHash, Name, IP, byAdmin, Reason, ProfileID, Period, BanMethod); }
	}

	public class ScoringSvc : Svc, IScoring {
		readonly IScoring _s;
		public ScoringSvc(Connection con) { _s = new L.Scoring(con); }
		public dsdScoreInfo GetScoreInfo(string Token) { State.User(Token); return _s.GetScoreInfo(Token); }
		public void SetScoreInfo(string Token, dsdScoreInfo dsScoreInfo) { State.User(Token, "r_EditBF2Settings"); _s.SetScoreInfo(Token, dsScoreInfo); }
	}

	/// <summary>
	/// The game status is the daemon's own: Starting (-1) while it brings the server up,
	/// Stopped (0), Playing (1).
	/// </summary>
	public class ServerSvc : Svc, IServer {
		readonly IServer _s;
		public ServerSvc(Connection con) { _s = new L.Server(con); }
		public dsdServerInfo GetServerInfo(string Token) { State.User(Token); return _s.GetServerInfo(Token); }
		public void SetServerInfo(string Token, dsdServerInfo dsServerInfo) { State.User(Token, "r_EditBF2Settings"); _s.SetServerInfo(Token, dsServerInfo); }
		public dsdServerSnap GetServerSnapshot(string Token) { State.User(Token); return _s.GetServerSnapshot(Token); }
		public void StopServer(string Token) { State.User(Token, "r_ShutdownServer"); _s.StopServer(Token); }
		public void SetWelcomeMessage(string Token, string Message) { State.User(Token, "r_EditBF2Settings"); _s.SetWelcomeMessage(Token, Message); }
		public string GetWelcomeMessage(string Token) { State.User(Token); return _s.GetWelcomeMessage(Token); }
		public void SetGodModeStatus(string Token, bool GodModeOn) { State.User(Token, "r_EditBF2Settings"); _s.SetGodModeStatus(Token, GodModeOn); }
		public bool GetGodModeStatus(string Token) { State.User(Token); return _s.GetGodModeStatus(Token); }
		public int GetMaximumLOVDistance(string Token) { State.User(Token); return _s.GetMaximumLOVDistance(Token); }
		public void SetMaxLOVDistance(string Token, int LOVDistance) { State.User(Token, "r_EditBF2Settings"); _s.SetMaxLOVDistance(Token, LOVDistance); }
		public int GetNumberOfRounds(string Token) { State.User(Token); return _s.GetNumberOfRounds(Token); }
		public void SetNumberOfRounds(string Token, int Rounds) { State.User(Token, "r_EditBF2Settings"); _s.SetNumberOfRounds(Token, Rounds); }
		public void ResetRound(string Token) { State.User(Token); _s.ResetRound(Token); }
		public string TogglePause(string Token) { State.User(Token); return _s.TogglePause(Token); }
		public void Pause(string Token) { State.User(Token); _s.Pause(Token); }
		public void Unpause(string Token) { State.User(Token); _s.Unpause(Token); }
		public string[] Check(string Token) { State.User(Token); return _s.Check(Token); }
		public int GetLastGameStatus(string Token) { State.User(Token); return State.Status; }
		public DateTime GetLastGameStatusChangeTime(string Token) { State.User(Token); return State.StatusChanged; }
	}

	public class VOIPSvc : Svc, IVOIP {
		readonly IVOIP _v;
		public VOIPSvc(Connection con) { _v = new L.VOIP(con); }
		public dsdVOIP GetVOIPInfo(string Token) { State.User(Token); return _v.GetVOIPInfo(Token); }
		public void SetVOIPInfo(string Token, dsdVOIP dsVOIPInfo) { State.User(Token, "r_EditVOIPSettings"); _v.SetVOIPInfo(Token, dsVOIPInfo); }
	}

	public class CustomSvc : Svc, ICustom {
		readonly ICustom _c;
		public CustomSvc(Connection con) { _c = new L.Custom(con); }
		public string ExecCommand(string Token, string Command) { State.User(Token, "r_CustomCommands"); return _c.ExecCommand(Token, Command); }
	}

	/// <summary>
	/// Chat lines handed to a client and chat sent through the daemon go to the daemon's chat file.
	/// </summary>
	public class ChatSvc : Svc, IChat {
		readonly IChat _c;
		public ChatSvc(Connection con) { _c = new L.Chat(con); }

		public string[] GetClientChatBuffer(string Token) {
			State.User(Token);
			string[] lines = _c.GetClientChatBuffer(Token);
			State.AppendChat(lines);
			return lines;
		}

		public string[] GetServerChatBuffer(string Token) { State.User(Token); return _c.GetServerChatBuffer(Token); }
		public void SendServerChat(string Token, string ChatMessage) { string u = State.User(Token); _c.SendServerChat(Token, ChatMessage); State.AppendChat(new[] { DateTime.Now.ToString("HH:mm:ss") + "\t" + u + "\tServerMessage\t" + ChatMessage }); }
		public void SendAdminChat(string Token, string AdminName, string ChatMessage) { State.User(Token); _c.SendAdminChat(Token, AdminName, ChatMessage); State.AppendChat(new[] { DateTime.Now.ToString("HH:mm:ss") + "\t" + AdminName + "\tAdmin\t" + ChatMessage }); }
		public string[] GetAdminList(string Token) { State.User(Token); return _c.GetAdminList(Token); }
		public void SetAdminName(string Token, string AdminName) { State.User(Token); _c.SetAdminName(Token, AdminName); }
		public string[] GetListChatFiles(string Token) { State.User(Token); return State.ListFiles("chat"); }
		public byte[] GetChatFile(string Token, string LogFileName) { State.User(Token); return State.ReadFile("chat", LogFileName); }
	}

	public class ReservedSlotsSvc : Svc, IReservedSlots {
		readonly IReservedSlots _r;
		public ReservedSlotsSvc(Connection con) { _r = new L.ReservedSlots(con); }
		public string[] GetNames(string Token) { State.User(Token); return _r.GetNames(Token); }
		public void ClearNames(string Token) { State.User(Token); _r.ClearNames(Token); }
		public void AddName(string Token, string Name) { State.User(Token); _r.AddName(Token, Name); }
		public void RemoveName(string Token, string Name) { State.User(Token); _r.RemoveName(Token, Name); }
	}

	/// <summary>
	/// Profiles are files under Util.Path's folder. The daemon keeps which one it loads on start;
	/// loading a profile while the server is stopped only makes it the startup profile, which
	/// StartServer applies.
	/// </summary>
	public class ProfileSvc : Svc, IProfile {
		readonly IProfile _p;
		public ProfileSvc(Connection con) { _p = new L.Profile(con); }
		public string GetStartupProfileName(string Token) { State.User(Token); return State.StartupProfile; }
		public DataSet GetRunningProfile(string Token) { State.User(Token); return _p.GetRunningProfile(Token); }
		public DataSet GetProfile(string Token, string ProfileName) { State.User(Token); return _p.GetProfile(Token, ProfileName); }
		public string[] GetList(string Token) { State.User(Token); return _p.GetList(Token); }

		public void SaveProfile(string Token, string ProfileName, DataSet dsProfile, bool LoadOnStart) {
			State.User(Token, "r_CreateProfiles");
			_p.SaveProfile(Token, ProfileName, dsProfile, LoadOnStart);
			if (LoadOnStart)
				State.StartupProfile = ProfileName;
		}

		public void DeleteProfile(string Token, string ProfileName) {
			State.User(Token, "r_CreateProfiles");
			_p.DeleteProfile(Token, ProfileName);
			if (string.Equals(State.StartupProfile, ProfileName, StringComparison.OrdinalIgnoreCase))
				State.StartupProfile = "default";
		}

		public void SaveRunningAsProfile(string Token, string ProfileName, bool LoadOnStart) {
			State.User(Token, "r_CreateProfiles");
			_p.SaveRunningAsProfile(Token, ProfileName, LoadOnStart);
			if (LoadOnStart)
				State.StartupProfile = ProfileName;
		}

		public string LoadProfile(string Token, string ProfileName, bool LoadOnStart) {
			string user = State.User(Token, "r_LoadProfiles", "r_CreateProfiles");
			if (!_p.GetList(Token).Contains(ProfileName, StringComparer.OrdinalIgnoreCase))
				return string.Format("Profile {0} does not exist.", ProfileName);
			object mod = _p.GetProfile(Token, ProfileName).Tables["GameInfo"].Rows[0]["Mod"];
			if (mod is string && !string.Equals((string) mod, State.ModName, StringComparison.OrdinalIgnoreCase)) {
				State.AddLog(105, string.Format("Profile {0} is for mod {1}, the server runs {2}", ProfileName, mod, State.ModName), user);
				return "";
			}
			if (LoadOnStart)
				State.StartupProfile = ProfileName;
			string result = State.Running ? _p.LoadProfile(Token, ProfileName, LoadOnStart) : "";
			State.AddLog(-1, "Profile '" + ProfileName + "' loaded", user);
			return result;
		}

		public void LoadStartupProfile(string Token) { LoadProfile(Token, State.StartupProfile, true); }
	}
}
