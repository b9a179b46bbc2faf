using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Text;
using System.Text.RegularExpressions;
using LorlaLio.BF2.Server.Data;

namespace LorlaLio.BF2.Server.RCON {
	/// <summary>
	/// The game server's remote console commands, sent over a shared Connection.
	/// Game console commands go out as "exec &lt;console line&gt;" (sv.*, maplist.*, admin.*,
	/// gameLogic.*, game.*, reservedSlots.*, pb_sv_*). ModManager module settings go through
	/// "mm getParam/setParam &lt;module&gt; &lt;param&gt;". What only the server-side admin scripts
	/// know (check, player list, snapshot, chat buffers, ban history) goes out as "bf2cc ...";
	/// tables come back as a TAB-separated header line followed by one line per row.
	/// </summary>
	public class Command {
		private static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

		// GameInfo column -> console variable. TimeLimit is minutes here and seconds on the server.
		private static readonly string[,] GameVars = {
			{"ServerName", "sv.serverName"}, {"ServerPassword", "sv.password"},
			{"AllowFreeCam", "sv.allowFreeCam"}, {"AllowExternalViews", "sv.allowExternalViews"},
			{"AllowNoseCam", "sv.allowNoseCam"}, {"ShowHitIndicator", "sv.hitIndicator"},
			{"ReservedSlots", "sv.numReservedSlots"}, {"MaxPlayers", "sv.maxPlayers"},
			{"PlayersToStart", "sv.numPlayersNeededToStart"},
			{"NotEnoughPlayersRestartDelay", "sv.notEnoughPlayersRestartDelay"},
			{"StartDelay", "sv.startDelay"}, {"EndDelay", "sv.endDelay"}, {"SpawnTime", "sv.spawnTime"},
			{"TicketRatio", "sv.ticketRatio"}, {"RoundsPerMap", "sv.roundsPerMap"},
			{"TimeLimit", "sv.timeLimit"}, {"ScoreLimit", "sv.scoreLimit"},
			{"SoldierFF", "sv.soldierFriendlyFire"}, {"VehicleFF", "sv.vehicleFriendlyFire"},
			{"SoldierFFSplash", "sv.soldierSplashFriendlyFire"}, {"VehicleFFSplash", "sv.vehicleSplashFriendlyFire"},
			{"TKPunishEnabled", "sv.tkPunishEnabled"}, {"TKsToKick", "sv.tkNumPunishToKick"},
			{"TKPunishByDefault", "sv.tkPunishByDefault"}, {"VotingEnabled", "sv.votingEnabled"},
			{"VoteTime", "sv.voteTime"}, {"MinPlayersVote", "sv.minPlayersForVoting"},
			{"RestartMapDelay", "sv.timeBeforeRestartMap"}, {"AutoBalanceEnabled", "sv.autoBalanceTeam"},
			{"TeamRatioPercent", "sv.teamRatioPercent"}, {"AutoRecordDemo", "sv.autoRecord"},
			{"DemoIndexURL", "sv.demoIndexURL"}, {"DemoDownloadURL", "sv.demoDownloadURL"},
			{"AutoDemoHook", "sv.autoDemoHook"}, {"AdminScript", "sv.adminScript"},
			{"SponsorText", "sv.sponsorText"}, {"SponsorLogoURL", "sv.sponsorLogoURL"},
			{"WelcomeMessage", "sv.welcomeMessage"}, {"BandwidthChoke", "sv.bandwidthChoke"},
			{"ManDownTime", "sv.manDownTime"}, {"CommunityLogoURL", "sv.communityLogoURL"},
			{"EndOfRoundDelay", "sv.endOfRoundDelay"}, {"UseGlobalRank", "sv.useGlobalRank"},
			{"UseGlobalUnlocks", "sv.useGlobalUnlocks"}, {"RadioSpamInterval", "sv.radioSpamInterval"},
			{"RadioMaxSpamFlagCount", "sv.radioMaxSpamFlagCount"},
			{"RadioBlockedDurationTime", "sv.radioBlockedDurationTime"}, {"Ranked", "sv.ranked"},
			{"MinesFF", "sv.friendlyFireWithMines"}, {"UnlockLevelMax", "sv.unlockLevelMax"},
			{"DemoQuality", "sv.demoQuality"}, {"CoopBotCount", "sv.coopBotCount"},
			{"CoopBotRatio", "sv.coopBotRatio"}, {"CoopBotDifficulty", "sv.coopBotDifficulty"},
			{"VotingEnableTeamOnly", "sv.teamVoteOnly"}, {"InfantryOnly", "sv.noVehicles"},
		};

		private static readonly string[,] ServerVars = {
			{"GameIP", "sv.serverIP"}, {"GamePort", "sv.serverPort"}, {"GamespyPort", "sv.gameSpyPort"},
			{"IsInternet", "sv.internet"}, {"AllowNATNegotiate", "sv.allowNATNegotiation"},
			{"PunkbusterEnabled", "sv.punkBuster"},
		};

		// ServerInfo column -> parameter of the ModManager remote console module.
		private static readonly string[,] RconParams = {
			{"RCONIP", "rconIp"}, {"RCONPort", "rconPort"}, {"RCONPassword", "rconPassword"},
		};

		private static readonly string[,] VoipVars = {
			{"IsRemote", "sv.voipServerRemote"}, {"ServerRemoteIP", "sv.voipServerRemoteIP"},
			{"ServerPort", "sv.voipServerPort"}, {"BFClientPort", "sv.voipBFClientPort"},
			{"BFServerPort", "sv.voipBFServerPort"}, {"SharedPassword", "sv.voipSharedPassword"},
			{"Quality", "sv.voipQuality"}, {"IsEnabled", "sv.voipEnabled"},
		};

		// Columns of the ban history, in the order the client's ban list import checks.
		private static readonly string[] BanColumns = {
			"datetime", "nick", "method", "period", "address", "cdkeyhash", "profileid", "by", "reason"
		};

		private const string ScoringModule = "mm_scoring";

		private static readonly Regex MapLine = new Regex("^(\\d+):\\s+\"?([^\"\\s]+)\"?\\s+(\\S+)(?:\\s+(\\d+))?");

		private Connection _con;

		/// <summary>
		/// Not connected yet; Connect opens the link.
		/// </summary>
		public Command() {
			_con = new Connection();
		}

		/// <summary>
		/// Shares a link opened by another Command.
		/// </summary>
		public Command(Connection con) {
			_con = con;
		}

		public Connection Connection {
			get { return _con; }
		}

		public bool WasConnected {
			get { return _con != null && _con.IsConnected; }
		}

		public bool Connect(string host, int port, string password, int timeoutMs) {
			return _con.Open(host, port, password, timeoutMs);
		}

		/// <summary>
		/// Closes the shared link for every Command that uses it.
		/// </summary>
		public void Disconnect() {
			_con.Close();
		}

		#region Plumbing

		/// <summary>
		/// Sends a raw remote console line (e.g. "exec sv.save") and returns the raw reply.
		/// </summary>
		public string ExecCommand(string line) {
			return _con.Send(line);
		}

		private string Exec(string consoleLine) {
			return _con.Send("exec " + consoleLine).TrimEnd('\n', '\r');
		}

		private string Script(string line) {
			return _con.Send("bf2cc " + line).TrimEnd('\n', '\r');
		}

		private string GetParam(string module, string param) {
			return _con.Send("mm getParam " + module + " " + param).TrimEnd('\n', '\r');
		}

		private void SetParam(string module, string param, object value) {
			_con.Send("mm setParam " + module + " " + param + " " + Format(value));
		}

		private int ExecInt(string consoleLine) {
			return int.Parse(Exec(consoleLine).Trim(), Inv);
		}

		private static string[] Lines(string reply) {
			List<string> lines = new List<string>();
			foreach (string line in reply.Split('\n')) {
				string l = line.TrimEnd('\r');
				if (l.Length > 0)
					lines.Add(l);
			}
			return lines.ToArray();
		}

		/// <summary>
		/// Console form of a value: flags as 1/0, text in double quotes (which it cannot contain).
		/// </summary>
		private static string Format(object value) {
			if (value is bool)
				return (bool) value ? "1" : "0";
			if (value is string)
				return "\"" + ((string) value).Replace("\"", "") + "\"";
			return Convert.ToString(value, Inv);
		}

		private static object Parse(string text, Type type) {
			text = text.Trim('"');
			if (type == typeof(string))
				return text;
			if (type == typeof(bool))
				return text.Trim() == "1" || text.Trim().ToLower() == "true";
			return Convert.ChangeType(text.Trim(), type, Inv);
		}

		/// <summary>
		/// Gives every column a value: an empty column would be dropped by WriteXml and shift
		/// the positional profile copies.
		/// </summary>
		private static void SetDefaults(DataRow row) {
			foreach (DataColumn c in row.Table.Columns) {
				if (c.DataType == typeof(string))
					row[c] = "";
				else if (c.DataType == typeof(bool))
					row[c] = false;
				else if (c.DataType == typeof(DateTime))
					row[c] = DateTime.Now;
				else
					row[c] = Convert.ChangeType(0, c.DataType, Inv);
			}
		}

		private void ReadVars(DataRow row, string[,] vars) {
			for (int i = 0; i < vars.GetLength(0); i++) {
				DataColumn c = row.Table.Columns[vars[i, 0]];
				if (c != null)
					row[c] = Parse(Exec(vars[i, 1]), c.DataType);
			}
		}

		private void WriteVars(DataRow row, string[,] vars) {
			for (int i = 0; i < vars.GetLength(0); i++) {
				DataColumn c = row.Table.Columns[vars[i, 0]];
				if (c != null && !row.IsNull(c))
					Exec(vars[i, 1] + " " + Format(ServerValue(vars[i, 0], row[c])));
			}
		}

		/// <summary>The server's form of a setting: TimeLimit in seconds, welcome-message breaks as "|".</summary>
		private static object ServerValue(string column, object value) {
			if (column == "TimeLimit")
				return Convert.ToInt32(value) * 60;
			return column == "WelcomeMessage" ? Welcome(value) : value;
		}

		/// <summary>
		/// Adds the rows of a "bf2cc" table reply (header line, then one line per row) to t, by
		/// column name; columns the reply lacks keep their defaults.
		/// </summary>
		private static void FillTable(DataTable t, string reply) {
			string[] lines = Lines(reply);
			if (lines.Length == 0)
				return;
			string[] header = lines[0].Split('\t');
			for (int i = 1; i < lines.Length; i++) {
				string[] fields = lines[i].Split('\t');
				DataRow row = t.NewRow();
				SetDefaults(row);
				for (int f = 0; f < header.Length && f < fields.Length; f++) {
					DataColumn c = t.Columns[header[f]];
					if (c != null)
						row[c] = Parse(fields[f], c.DataType);
				}
				t.Rows.Add(row);
			}
		}

		#endregion

		#region Server

		/// <summary>
		/// [0] the admin scripts' revision, [1] the link mode ("r..." for trusted R-Con).
		/// </summary>
		public string[] Check() {
			return Script("check").Split('\t');
		}

		public dsdServerInfo GetServerInfo() {
			dsdServerInfo ds = new dsdServerInfo();
			DataRow row = ds.ServerInfo.NewRow();
			SetDefaults(row);
			row["ServerInfoID"] = 1;
			ReadVars(row, ServerVars);
			for (int i = 0; i < RconParams.GetLength(0); i++) {
				DataColumn c = ds.ServerInfo.Columns[RconParams[i, 0]];
				row[c] = Parse(GetParam("mm_rcon", RconParams[i, 1]), c.DataType);
			}
			ds.ServerInfo.Rows.Add(row);
			ds.AcceptChanges();
			return ds;
		}

		public void SetServerInfo(dsdServerInfo dsServerInfo) {
			DataRow row = dsServerInfo.ServerInfo[0];
			WriteVars(row, ServerVars);
			for (int i = 0; i < RconParams.GetLength(0); i++) {
				if (!row.IsNull(RconParams[i, 0]))
					SetParam("mm_rcon", RconParams[i, 1], row[RconParams[i, 0]]);
			}
		}

		public dsdServerSnap GetServerSnapshot() {
			dsdServerSnap ds = new dsdServerSnap();
			FillTable(ds.Tables[0], Script("si"));
			ds.AcceptChanges();
			return ds;
		}

		public void StopServer() {
			Exec("quit");
		}

		public void SetWelcomeMessage(string message) {
			Exec("sv.welcomeMessage " + Format(Welcome(message)));
		}

		/// <summary>The game marks a line break in the welcome message with "|".</summary>
		private static string Welcome(object message) {
			return Convert.ToString(message).Replace("\r\n", "|").Replace("\n", "|");
		}

		public string GetWelcomeMessage() {
			return Exec("sv.welcomeMessage");
		}

		public void SetGodModeStatus(bool godModeOn) {
			Exec("sv.godMode " + Format(godModeOn));
		}

		public bool GetGodModeStatus() {
			return (bool) Parse(Exec("sv.godMode"), typeof(bool));
		}

		public int GetMaximumLOVDistance() {
			return ExecInt("sv.maxLOVDistance");
		}

		public void SetMaxLOVDistance(int distance) {
			Exec("sv.maxLOVDistance " + distance);
		}

		public int GetNumberOfRounds() {
			return ExecInt("sv.roundsPerMap");
		}

		public void SetNumberOfRounds(int rounds) {
			Exec("sv.roundsPerMap " + rounds);
		}

		public void ResetRound() {
			Exec("admin.resetRound");
		}

		/// <summary>
		/// Returns the server's answer, which says whether the game is now paused.
		/// </summary>
		public string TogglePause() {
			return Exec("gameLogic.togglePause");
		}

		public void Pause() {
			Script("pause");
		}

		public void Unpause() {
			Script("unpause");
		}

		public void SetAdminName(string name) {
			Script("setadminname " + name);
		}

		#endregion

		#region Game settings

		public dsdGameInfo GetGameInfo() {
			dsdGameInfo ds = new dsdGameInfo();
			DataRow row = ds.GameInfo.NewRow();
			SetDefaults(row);
			row["GameInfoID"] = 1;
			ReadVars(row, GameVars);
			row["TimeLimit"] = Convert.ToInt32(row["TimeLimit"]) / 60;
			row["ShowTKPunishAnnouncements"] = int.Parse(GetParam("mm_tk_punish", "announcePunishments").Trim(), Inv);
			DataTable snap = GetServerSnapshot().Tables[0];
			if (snap.Rows.Count > 0)
				row["Mod"] = snap.Rows[0]["ModName"];
			ds.GameInfo.Rows.Add(row);
			ds.AcceptChanges();
			return ds;
		}

		/// <summary>
		/// Sends every non-empty setting of row 0. GameInfoID, Mod and CustomCommands have no
		/// server setting and are not sent.
		/// </summary>
		public void SetGameInfo(dsdGameInfo dsGameInfo) {
			DataRow row = dsGameInfo.GameInfo[0];
			WriteVars(row, GameVars);
			if (!row.IsNull("ShowTKPunishAnnouncements"))
				SetParam("mm_tk_punish", "announcePunishments", row["ShowTKPunishAnnouncements"]);
		}

		public dsdScoreInfo GetScoreInfo() {
			dsdScoreInfo ds = new dsdScoreInfo();
			DataRow row = ds.ScoreInfo.NewRow();
			SetDefaults(row);
			foreach (DataColumn c in ds.ScoreInfo.Columns) {
				if (c.ColumnName == "ScoreInfoID")
					row[c] = 1;
				else
					row[c] = Parse(GetParam(ScoringModule, c.ColumnName), c.DataType);
			}
			ds.ScoreInfo.Rows.Add(row);
			ds.AcceptChanges();
			return ds;
		}

		public void SetScoreInfo(dsdScoreInfo dsScoreInfo) {
			DataRow row = dsScoreInfo.ScoreInfo[0];
			foreach (DataColumn c in dsScoreInfo.ScoreInfo.Columns) {
				if (c.ColumnName != "ScoreInfoID" && !row.IsNull(c))
					SetParam(ScoringModule, c.ColumnName, row[c]);
			}
		}

		public dsdVOIP GetVOIPInfo() {
			dsdVOIP ds = new dsdVOIP();
			DataRow row = ds.VOIPInfo.NewRow();
			SetDefaults(row);
			row["VOIPInfoID"] = 1;
			ReadVars(row, VoipVars);
			ds.VOIPInfo.Rows.Add(row);
			ds.AcceptChanges();
			return ds;
		}

		public void SetVOIPInfo(dsdVOIP dsVOIP) {
			WriteVars(dsVOIP.VOIPInfo[0], VoipVars);
		}

		public void Say(string text) {
			Exec("game.sayAll " + Format(text));
		}

		public int GetDefaultNumberOfTickets(int team) {
			return ExecInt("gameLogic.getDefaultTickets " + team);
		}

		public int GetCurrentTickets(int team) {
			return ExecInt("gameLogic.getTickets " + team);
		}

		public void SetCurrentTickets(int team, int tickets) {
			Exec("gameLogic.setTickets " + team + " " + tickets);
		}

		public int GetEndingTicketLoss() {
			return ExecInt("gameLogic.getTicketLossAtEndPerMin");
		}

		public void SetEndingTicketLoss(int lossPerMin) {
			Exec("gameLogic.setTicketLossAtEndPerMin " + lossPerMin);
		}

		public int GetSupplyDropHeight() {
			return ExecInt("gameLogic.getSupplyDropHeight");
		}

		public void SetSupplyDropHeight(int height) {
			Exec("gameLogic.setSupplyDropHeight " + height);
		}

		public int GetTimeToNextAIWave() {
			return ExecInt("gameLogic.getTimeToNextAIWave");
		}

		public void SetTimeToNextAIWave(int waveTime) {
			Exec("gameLogic.setTimeToNextAIWave " + waveTime);
		}

		public int GetTeamTicketLoss(int team) {
			return ExecInt("gameLogic.getTicketLossPerMin " + team);
		}

		public void SetTeamTicketLoss(int team, int lossPerMin) {
			Exec("gameLogic.setTicketLossPerMin " + team + " " + lossPerMin);
		}

		public string GetTeamFlag(int team) {
			return Exec("gameLogic.getTeamFlag " + team);
		}

		public string GetTeamLanguage(int team) {
			return Exec("gameLogic.getTeamLanguage " + team);
		}

		public string GetTeamName(int team) {
			return Exec("gameLogic.getTeamName " + team);
		}

		public bool GetAutoBalanceTeam() {
			return (bool) Parse(Exec("sv.autoBalanceTeam"), typeof(bool));
		}

		public void SetAutoBalanceTeam(bool on) {
			Exec("sv.autoBalanceTeam " + Format(on));
		}

		#endregion

		#region Maps

		/// <summary>
		/// The running map list: row i has RunningMapID i+1 and Order i, the index the other map
		/// calls take. MaxPlayers is -1 where the list gives no size.
		/// </summary>
		public dsdMapInfo GetMapList() {
			dsdMapInfo ds = new dsdMapInfo();
			foreach (string line in Lines(Exec("maplist.list"))) {
				Match m = MapLine.Match(line);
				if (!m.Success)
					continue;
				int index = int.Parse(m.Groups[1].Value, Inv);
				int size = m.Groups[4].Success ? int.Parse(m.Groups[4].Value, Inv) : -1;
				ds.RunningMaps.AddRunningMapsRow(index + 1, index, m.Groups[2].Value, m.Groups[3].Value, size);
			}
			ds.AcceptChanges();
			return ds;
		}

		/// <summary>
		/// Replaces the server's map list with the rows of RunningMaps, in Order.
		/// </summary>
		public void SetMapList(dsdMapInfo dsMapInfo) {
			Exec("maplist.clear");
			foreach (DataRow row in dsMapInfo.RunningMaps.Select("", "[Order]")) {
				int size = row.IsNull("MaxPlayers") ? -1 : Convert.ToInt32(row["MaxPlayers"]);
				AppendMap((string) row["MapName"], (string) row["GameMode"], size);
			}
		}

		public int GetCurrentMap() {
			return ExecInt("maplist.currentMap");
		}

		public int GetNextMap() {
			return ExecInt("admin.nextLevel");
		}

		public void SetNextMap(int mapIndex) {
			Exec("admin.nextLevel " + mapIndex);
		}

		public void RunNextLevel() {
			Exec("admin.runNextLevel");
		}

		public void RestartMap() {
			Exec("admin.restartMap");
		}

		/// <summary>
		/// A size of 0 or less leaves the size to the server.
		/// </summary>
		public void AppendMap(string mapName, string gameMode, int maxPlayers) {
			Exec("maplist.append " + mapName + " " + gameMode + (maxPlayers > 0 ? " " + maxPlayers : ""));
		}

		public void ClearMaplist() {
			Exec("maplist.clear");
		}

		public void SaveMaplist() {
			Exec("maplist.save");
		}

		public void LoadMaplist() {
			Exec("maplist.load");
		}

		public void RemoveMap(int mapIndex) {
			Exec("maplist.remove " + mapIndex);
		}

		public void ChangeMap(int mapIndex) {
			SetNextMap(mapIndex);
			RunNextLevel();
		}

		/// <summary>
		/// Takes the name as the client shows it ("Gulf Of Oman") or as a file name
		/// ("gulf_of_oman"); gpm and size as text, an empty or non-positive size left out.
		/// </summary>
		public void ChangeMapByName(string mapName, string gameMode, string maxPlayers) {
			int size;
			string line = "admin.changeMap " + MapFileName(mapName) + " " + gameMode.Trim().ToLower();
			if (int.TryParse(maxPlayers, NumberStyles.Integer, Inv, out size) && size > 0)
				line += " " + size;
			Exec(line);
		}

		/// <summary>
		/// "Gulf Of Oman" gives "gulf_of_oman"; the maps whose file names have no underscores are
		/// written together.
		/// </summary>
		public static string MapFileName(string displayName) {
			string name = displayName.Trim().ToLower();
			switch (name) {
				case "operation smoke screen":
				case "great wall":
				case "operation road rage":
				case "operation harvest":
					return name.Replace(" ", "");
				default:
					return name.Replace(" ", "_");
			}
		}

		#endregion

		#region Players and bans

		public dsdPlayerList GetPlayerList() {
			dsdPlayerList ds = new dsdPlayerList();
			FillTable(ds.PlayerList, Script("pl"));
			ds.AcceptChanges();
			return ds;
		}

		public void KickPlayer(int playerID) {
			Exec("admin.kickPlayer " + playerID);
		}

		/// <summary>
		/// Throws ArgumentException when no player has that name.
		/// </summary>
		public void KickPlayerByName(string playerName) {
			foreach (DataRow row in GetPlayerList().PlayerList.Rows) {
				if ((string) row["Name"] == playerName) {
					KickPlayer((int) row["PlayerID"]);
					return;
				}
			}
			throw new ArgumentException("No player named " + playerName + " is on the server.");
		}

		/// <summary>
		/// PunkBuster kick of slot pbID (player ID + 1) for the given minutes.
		/// </summary>
		public void PBKickPlayer(int pbID, int minutes, string reason, string privateReason) {
			Exec("pb_sv_kick " + pbID + " " + minutes + " " + reason + (privateReason != "" ? " | " + privateReason : ""));
		}

		/// <summary>
		/// Bans and removes the player; method "Key" bans the key hash, "Address" the IP.
		/// banTime is "perm" or seconds (the client sends the minutes typed times 60).
		/// </summary>
		public void BanPlayer(int playerID, string method, string banTime, string reason) {
			Script("banplayer " + playerID + " " + method + " " + banTime + " " + reason);
		}

		/// <summary>
		/// Lifts the key or address ban; the reply starts with "Unban successful" when one was
		/// lifted.
		/// </summary>
		public string UnBan(string hashOrAddress) {
			return Script("unban " + hashOrAddress);
		}

		public string[] GetBannedKeys() {
			return Lines(Exec("admin.listBannedKeys"));
		}

		public string[] GetBannedAddresses() {
			return Lines(Exec("admin.listBannedAddresses"));
		}

		public void ClearBanList() {
			Exec("admin.clearBanList");
		}

		public void SwitchPlayer(int playerID) {
			Script("switchplayer " + playerID);
		}

		public void KillPlayer(int playerID) {
			Script("killplayer " + playerID);
		}

		public void FlingPlayer(int playerID, int height) {
			Script("flingplayer " + playerID + " " + height);
		}

		/// <summary>
		/// The ban list as a DataSet "banlist" with one table "ban" of the BanColumns.
		/// </summary>
		public DataSet GetBanList() {
			DataSet ds = new DataSet("banlist");
			DataTable t = ds.Tables.Add("ban");
			foreach (string c in BanColumns)
				t.Columns.Add(c, typeof(string));
			FillTable(t, Script("banlist"));
			ds.AcceptChanges();
			return ds;
		}

		/// <summary>
		/// The ban list as XML text; with no bans the document has no table.
		/// </summary>
		public string GetBanHistory() {
			StringWriter sw = new StringWriter();
			GetBanList().WriteXml(sw);
			return sw.ToString();
		}

		/// <summary>
		/// Replaces the ban list with the rows of the first table (columns by BanColumns name).
		/// </summary>
		public void SaveBanList(DataSet ds) {
			ClearBanList();
			if (ds.Tables.Count == 0)
				return;
			DataTable t = ds.Tables[0];
			foreach (DataRow row in t.Rows) {
				string[] f = new string[BanColumns.Length];
				for (int i = 0; i < f.Length; i++)
					f[i] = t.Columns.Contains(BanColumns[i]) ? Convert.ToString(row[BanColumns[i]]) : "";
				Script("addban " + string.Join("\t", f));
			}
		}

		/// <summary>
		/// False when a ban for the same key (method "Key") or address already exists.
		/// </summary>
		public bool AddBan(string hash, string name, string ip, string byAdmin, string reason, string profileID, string period, string method) {
			return Script("addban " + BanFields("", name, method, period, ip, hash, profileID, byAdmin, reason)) == "1";
		}

		/// <summary>
		/// False when no ban has origHash as key or address.
		/// </summary>
		public bool EditBan(string origHash, string newHash, string name, string ip, string byAdmin, string reason, string profileID, string period, string method) {
			return Script("editban " + origHash + "\t" + BanFields("", name, method, period, ip, newHash, profileID, byAdmin, reason)) == "1";
		}

		private static string BanFields(params string[] fields) {
			for (int i = 0; i < fields.Length; i++)
				fields[i] = (fields[i] ?? "").Replace("\t", " ");
			return string.Join("\t", fields);
		}

		#endregion

		#region Reserved slots

		public void ResSlotsAddNick(string nick) {
			Exec("reservedSlots.addNick " + Format(nick));
		}

		public void ResSlotsRemoveNick(string nick) {
			Exec("reservedSlots.removeNick " + Format(nick));
		}

		public void ResSlotsClear() {
			Exec("reservedSlots.clear");
		}

		public void ResSlotsSave() {
			Exec("reservedSlots.save");
		}

		public string[] ResSlotsList() {
			return Lines(Exec("reservedSlots.list"));
		}

		#endregion

		#region Chat

		/// <summary>
		/// Chat lines (TAB-separated: time, player, team, channel, group, message) that arrived
		/// since this link last asked.
		/// </summary>
		public string[] GetClientChatBuffer() {
			return Lines(Script("clientchatbuffer"));
		}

		/// <summary>
		/// All chat lines the server still holds.
		/// </summary>
		public string[] GetServerChatBuffer() {
			return Lines(Script("serverchatbuffer"));
		}

		public void SendAdminChat(string adminName, string message) {
			Script("adminchat " + adminName.Replace("\t", " ") + "\t" + message);
		}

		public string[] GetAdminList() {
			return Lines(Script("adminlist"));
		}

		public string[] GetListChatFiles() {
			return Lines(Script("chatfiles"));
		}

		public byte[] GetChatFile(string logFileName) {
			return Encoding.UTF8.GetBytes(Script("chatfile " + logFileName));
		}

		#endregion
	}
}
