// Stand-in for the Battlefield 2142 dedicated server's remote console port (ModManager rcon with
// the server-side admin scripts), so the library's RCON client and the client's "BF2 R-Con ONLY"
// login can run without the game. It speaks the same protocol (digest seed greeting, "login
// <md5(seed+password)>", STX-framed commands, EOT-ended replies) and answers from state it holds:
// console variables, ModManager parameters, map list, players, bans, reserved slots and chat.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Security.Cryptography;
using System.Text;
using System.Threading;

namespace BF2Server {
	public class StandInServer : IDisposable {
		class Player {
			public int Id, Team, Score, Ping, Kills, Deaths, ProfileId, Height;
			public string Name, Hash, Ip;
			public bool Alive = true;
		}

		class Map {
			public string Name, Mode;
			public int Size;
			public override string ToString() { return Name + " " + Mode + (Size > 0 ? " " + Size : ""); }
		}

		class Session {
			public TcpClient Client;
			public string AdminName = "";
			public int ChatCursor;
		}

		static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
		static readonly string[] BanFields = { "datetime", "nick", "method", "period", "address", "cdkeyhash", "profileid", "by", "reason" };

		readonly object _sync = new object();
		readonly string _password;
		readonly bool _trusted;
		readonly TcpListener _listener;
		readonly List<Session> _sessions = new List<Session>();
		readonly ManualResetEvent _stopped = new ManualResetEvent(false);
		readonly DateTime _started = DateTime.UtcNow;

		readonly Dictionary<string, string> _vars = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
		readonly Dictionary<string, string> _params = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
		readonly Dictionary<string, string> _logic = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
		List<Map> _maps = new List<Map>(), _savedMaps;
		Map _current;
		int _currentIndex, _nextIndex;
		/// <summary>
		/// Players never join, leave, score or die on their own here, unlike on a running game
		/// server; these lists change only through the remote console commands handled below.
		/// </summary>
		readonly List<Player> _players = new List<Player>();
		readonly List<string[]> _bans = new List<string[]>();
		readonly List<string> _reserved = new List<string>();
		readonly List<KeyValuePair<DateTime, string>> _chat = new List<KeyValuePair<DateTime, string>>();
		bool _paused;
		DateTime _roundStart = DateTime.UtcNow;

		/// <summary>
		/// players: "name,team,score,ping,keyhash,ip" each. Port 0 picks a free port (see Port).
		/// </summary>
		public StandInServer(int port, string password, bool trusted, IEnumerable<string> players) {
			_password = password;
			_trusted = trusted;
			string[] vars = {
				"sv.serverName", "BF2142 Stand-in Server", "sv.password", "", "sv.internet", "1",
				"sv.bandwidthChoke", "0", "sv.serverIP", "127.0.0.1", "sv.serverPort", "17567",
				"sv.gameSpyPort", "29900", "sv.allowNATNegotiation", "0", "sv.punkBuster", "1",
				"sv.welcomeMessage", "Welcome to the stand-in server.", "sv.allowFreeCam", "1",
				"sv.allowExternalViews", "1", "sv.allowNoseCam", "1", "sv.hitIndicator", "1",
				"sv.maxPlayers", "32", "sv.numPlayersNeededToStart", "2", "sv.notEnoughPlayersRestartDelay", "15",
				"sv.startDelay", "15", "sv.endDelay", "10", "sv.spawnTime", "10", "sv.manDownTime", "15",
				"sv.endOfRoundDelay", "15", "sv.ticketRatio", "100", "sv.roundsPerMap", "3",
				"sv.timeLimit", "1800", "sv.scoreLimit", "0", "sv.soldierFriendlyFire", "100",
				"sv.vehicleFriendlyFire", "100", "sv.soldierSplashFriendlyFire", "100",
				"sv.vehicleSplashFriendlyFire", "100", "sv.tkPunishEnabled", "1", "sv.tkNumPunishToKick", "7",
				"sv.tkPunishByDefault", "0", "sv.votingEnabled", "1", "sv.voteTime", "90",
				"sv.minPlayersForVoting", "10", "sv.timeBeforeRestartMap", "15", "sv.autoBalanceTeam", "0",
				"sv.teamRatioPercent", "100", "sv.autoRecord", "0", "sv.demoIndexURL", "",
				"sv.demoDownloadURL", "", "sv.autoDemoHook", "", "sv.demoQuality", "2", "sv.adminScript", "modmanager",
				"sv.sponsorText", "", "sv.sponsorLogoURL", "", "sv.communityLogoURL", "",
				"sv.useGlobalRank", "1", "sv.useGlobalUnlocks", "1", "sv.radioSpamInterval", "6",
				"sv.radioMaxSpamFlagCount", "6", "sv.radioBlockedDurationTime", "30", "sv.ranked", "0",
				"sv.friendlyFireWithMines", "0", "sv.unlockLevelMax", "0", "sv.coopBotCount", "16",
				"sv.coopBotRatio", "50", "sv.coopBotDifficulty", "50", "sv.teamVoteOnly", "0",
				"sv.noVehicles", "0", "sv.numReservedSlots", "0", "sv.godMode", "0", "sv.maxLOVDistance", "500",
				"sv.voipEnabled", "1", "sv.voipQuality", "3", "sv.voipServerRemote", "0",
				"sv.voipServerRemoteIP", "", "sv.voipServerPort", "55125", "sv.voipBFClientPort", "55123",
				"sv.voipBFServerPort", "55124", "sv.voipSharedPassword", "",
			};
			for (int i = 0; i < vars.Length; i += 2)
				_vars[vars[i]] = vars[i + 1];
			string[] prms = {
				"mm_rcon.rconIp", "127.0.0.1", "mm_rcon.rconPort", port.ToString(Inv), "mm_rcon.rconPassword", password,
				"mm_tk_punish.announcePunishments", "1",
				"mm_scoring.Death", "0", "mm_scoring.Kill", "2", "mm_scoring.AssistKill", "1", "mm_scoring.InDirectKill", "1",
				"mm_scoring.Tk", "-4", "mm_scoring.Heal", "1", "mm_scoring.SoldierRevive", "2", "mm_scoring.Repair", "1",
				"mm_scoring.VehicleRevive", "2", "mm_scoring.Ammo", "1", "mm_scoring.FlagCapture", "5",
				"mm_scoring.FlagReturn", "2", "mm_scoring.ControlPointCapture", "4", "mm_scoring.Objective", "5",
				"mm_scoring.DriverPassenger", "1", "mm_scoring.TeamDamage", "-1", "mm_scoring.TeamVehicleDamage", "-2",
				"mm_scoring.HealScoreLimit", "100", "mm_scoring.RepairScoreLimit", "100", "mm_scoring.AmmoScoreLimit", "100",
				"mm_scoring.TeamDamageLimit", "50", "mm_scoring.TeamVehicleDamageLimit", "25",
			};
			for (int i = 0; i < prms.Length; i += 2)
				_params[prms[i]] = prms[i + 1];
			string[] logic = {
				"DefaultTickets.1", "300", "DefaultTickets.2", "300", "TicketLossPerMin.1", "0", "TicketLossPerMin.2", "0",
				"TicketLossAtEndPerMin", "15", "SupplyDropHeight", "300", "TimeToNextAIWave", "30",
				"TeamName.1", "PAC", "TeamName.2", "EU", "TeamFlag.1", "pac", "TeamFlag.2", "eu",
				"TeamLanguage.1", "Chinese", "TeamLanguage.2", "English",
			};
			for (int i = 0; i < logic.Length; i += 2)
				_logic[logic[i]] = logic[i + 1];
			foreach (string m in new[] { "camp_gibraltar gpm_cq 32", "suez_canal gpm_cq 32", "minsk gpm_ti 32" }) {
				string[] p = m.Split(' ');
				_maps.Add(new Map { Name = p[0], Mode = p[1], Size = int.Parse(p[2], Inv) });
			}
			_savedMaps = new List<Map>(_maps);
			_current = _maps[0];
			_nextIndex = 1;
			foreach (string spec in players) {
				string[] f = spec.Split(',');
				int id = _players.Count;
				_players.Add(new Player {
					Id = id, Name = f[0].Trim(), Team = int.Parse(f[1], Inv), Score = int.Parse(f[2], Inv),
					Ping = int.Parse(f[3], Inv), Hash = f[4].Trim(), Ip = f[5].Trim(), ProfileId = 10000 + id,
				});
			}
			_logic["Tickets.1"] = _logic["DefaultTickets.1"];
			_logic["Tickets.2"] = _logic["DefaultTickets.2"];
			_listener = new TcpListener(IPAddress.Loopback, port);
		}

		public int Port { get { return ((IPEndPoint) _listener.LocalEndpoint).Port; } }

		/// <summary>Set once the server stopped (Dispose, or the console command "quit").</summary>
		public WaitHandle Stopped { get { return _stopped; } }

		public void Start() {
			_listener.Start();
			new Thread(AcceptLoop) { IsBackground = true }.Start();
		}

		public void Dispose() {
			lock (_sync) {
				_listener.Stop();
				foreach (Session s in _sessions)
					s.Client.Close();
				_sessions.Clear();
			}
			_stopped.Set();
		}

		void AcceptLoop() {
			try {
				while (true) {
					TcpClient client = _listener.AcceptTcpClient();
					new Thread(() => Serve(client)) { IsBackground = true }.Start();
				}
			} catch (SocketException) {
			} catch (ObjectDisposedException) {
			}
		}

		void Serve(TcpClient client) {
			Session session = new Session { Client = client };
			bool quit = false;
			try {
				using (client) {
					NetworkStream stream = client.GetStream();
					string seed = Guid.NewGuid().ToString("N").Substring(0, 16);
					Write(stream, "### Battlefield 2142 ModManager Rcon v6.1.\n### Digest seed: " + seed + "\n\n");
					string login = ReadLine(stream);
					if (login == null || login.Trim() != "login " + Md5Hex(seed + _password)) {
						Write(stream, "Authentication failed.\n");
						return;
					}
					Write(stream, "Authentication successful, rcon ready.\n");
					lock (_sync) {
						session.ChatCursor = _chat.Count;
						_sessions.Add(session);
					}
					string line;
					while (!quit && (line = ReadLine(stream)) != null) {
						string reply;
						lock (_sync)
							reply = Handle(session, line.TrimStart('\x02').TrimEnd('\r'), out quit);
						Write(stream, reply + "\x04");
					}
				}
			} catch (IOException) {
			} catch (ObjectDisposedException) {
			} finally {
				lock (_sync)
					_sessions.Remove(session);
			}
			if (quit)
				Dispose();
		}

		static void Write(NetworkStream stream, string text) {
			byte[] data = Encoding.UTF8.GetBytes(text);
			stream.Write(data, 0, data.Length);
		}

		static string ReadLine(NetworkStream stream) {
			MemoryStream buffer = new MemoryStream();
			int b;
			while ((b = stream.ReadByte()) != -1) {
				if (b == '\n')
					return Encoding.UTF8.GetString(buffer.ToArray());
				buffer.WriteByte((byte) b);
			}
			return null;
		}

		static string Md5Hex(string text) {
			using (MD5 md5 = MD5.Create())
				return string.Concat(md5.ComputeHash(Encoding.UTF8.GetBytes(text)).Select(h => h.ToString("x2")));
		}

		static string Unquote(string s) { return s.Trim().Trim('"'); }

		/// <summary>Map, game mode and an optional size (0 when none is given); false on a bad size.</summary>
		static bool MapArgs(List<string> a, out int size) {
			size = 0;
			return a.Count >= 2 && (a.Count == 2 || int.TryParse(a[2], NumberStyles.Integer, Inv, out size));
		}

		/// <summary>Splits on spaces, keeping "quoted text" as one argument.</summary>
		static List<string> Args(string s) {
			List<string> args = new List<string>();
			int i = 0;
			while (i < s.Length) {
				if (s[i] == ' ') { i++; continue; }
				int end;
				if (s[i] == '"') {
					end = s.IndexOf('"', i + 1);
					if (end < 0) end = s.Length;
					args.Add(s.Substring(i + 1, end - i - 1));
					i = end + 1;
				} else {
					end = s.IndexOf(' ', i);
					if (end < 0) end = s.Length;
					args.Add(s.Substring(i, end - i));
					i = end;
				}
			}
			return args;
		}

		static string Head(string s, out string rest) {
			s = s.Trim();
			int i = s.IndexOf(' ');
			rest = i < 0 ? "" : s.Substring(i + 1);
			return i < 0 ? s : s.Substring(0, i);
		}

		string Handle(Session session, string line, out bool quit) {
			quit = false;
			string rest;
			switch (Head(line, out rest).ToLower()) {
				case "exec": return Console(rest, out quit);
				case "mm": return ModManager(rest);
				case "bf2cc": return Script(session, rest);
				default: return "unknown command: '" + line + "'\n";
			}
		}

		string Console(string line, out bool quit) {
			quit = false;
			string rest;
			string name = Head(line, out rest);
			List<string> a = Args(rest);
			Player p;
			switch (name.ToLower()) {
				case "quit":
					quit = true;
					return "";
				case "sv.save":
					// Settings live in memory only; there is no serversettings.con to write.
					return "1\n";
				case "maplist.list":
					return string.Concat(_maps.Select((m, i) => i + ": \"" + m.Name + "\" " + m.Mode + (m.Size > 0 ? " " + m.Size : "") + "\n"));
				case "maplist.clear":
					_maps.Clear();
					_currentIndex = -1;
					_nextIndex = 0;
					return "";
				case "maplist.append":
					int appendSize;
					if (!MapArgs(a, out appendSize)) return "Invalid arguments\n";
					_maps.Add(new Map { Name = a[0].ToLower(), Mode = a[1].ToLower(), Size = appendSize });
					return "";
				case "maplist.remove":
					int r;
					if (a.Count < 1 || !int.TryParse(a[0], out r) || r < 0 || r >= _maps.Count) return "Invalid map index\n";
					_maps.RemoveAt(r);
					if (_currentIndex == r) _currentIndex = -1; else if (_currentIndex > r) _currentIndex--;
					if (_nextIndex >= _maps.Count) _nextIndex = 0;
					return "";
				case "maplist.save":
					// The saved map list is only a copy kept in memory, unlike the game server,
					// which writes the map list to its maplist.con file.
					_savedMaps = new List<Map>(_maps);
					return "1\n";
				case "maplist.load":
					// This restores the in-memory copy taken by maplist.save; no file is read.
					_maps = new List<Map>(_savedMaps);
					_currentIndex = _maps.IndexOf(_current);
					if (_nextIndex >= _maps.Count) _nextIndex = 0;
					return "";
				case "maplist.currentmap":
					return _currentIndex + "\n";
				case "admin.nextlevel":
					if (a.Count == 0) return _nextIndex + "\n";
					int n;
					if (!int.TryParse(a[0], out n) || n < 0 || n >= _maps.Count) return "Invalid map index\n";
					_nextIndex = n;
					return "";
				case "admin.runnextlevel":
					if (_maps.Count == 0) return "Map list is empty\n";
					RunLevel(_nextIndex);
					return "";
				case "admin.changemap":
					int size;
					if (!MapArgs(a, out size)) return "Invalid arguments\n";
					int found = _maps.FindIndex(m => m.Name == a[0].ToLower() && m.Mode == a[1].ToLower() && (size <= 0 || m.Size == size));
					if (found >= 0) {
						RunLevel(found);
					} else {
						_current = new Map { Name = a[0].ToLower(), Mode = a[1].ToLower(), Size = size };
						_currentIndex = -1;
						NewRound();
					}
					return "";
				case "admin.restartmap":
				case "admin.resetround":
					NewRound();
					return "";
				case "admin.kickplayer":
					if ((p = FindPlayer(a)) == null) return "Invalid player id\n";
					_players.Remove(p);
					return "";
				case "pb_sv_kick":
					int slot;
					p = a.Count > 0 && int.TryParse(a[0], out slot) ? _players.Find(x => x.Id == slot - 1) : null;
					if (p == null) return "PunkBuster Server: No Player Found\n";
					_players.Remove(p);
					return "PunkBuster Server: " + p.Name + " kicked for " + (a.Count > 1 ? a[1] : "0") + " minutes\n";
				case "admin.listbannedkeys":
					return string.Concat(_bans.Where(b => b[2] == "Key").Select(b => b[5] + "\n"));
				case "admin.listbannedaddresses":
					return string.Concat(_bans.Where(b => b[2] == "Address").Select(b => b[4] + "\n"));
				case "admin.clearbanlist":
					_bans.Clear();
					return "";
				case "game.sayall":
					AddChat("Admin", 0, "ServerMessage", "", a.Count > 0 ? string.Join(" ", a) : "");
					return "";
				case "gamelogic.togglepause":
					_paused = !_paused;
					return _paused ? "Game paused\n" : "Game unpaused\n";
				case "reservedslots.addnick":
					if (a.Count < 1) return "Invalid arguments\n";
					if (!_reserved.Contains(a[0])) _reserved.Add(a[0]);
					return "";
				case "reservedslots.removenick":
					if (a.Count < 1 || !_reserved.Remove(a[0])) return "Nick not found\n";
					return "";
				case "reservedslots.clear":
					_reserved.Clear();
					return "";
				case "reservedslots.save":
					// Kept in memory only; there is no ReservedSlots.con to write.
					return "";
				case "reservedslots.list":
					return string.Concat(_reserved.Select(s => s + "\n"));
			}
			if (name.StartsWith("gameLogic.get", StringComparison.OrdinalIgnoreCase) || name.StartsWith("gameLogic.set", StringComparison.OrdinalIgnoreCase)) {
				bool set = char.ToLower(name[10]) == 's';
				string key = name.Substring(13);
				int value = set ? a.Count - 1 : a.Count;
				if (value > 0) key += "." + a[0];
				if (_logic.ContainsKey(key)) {
					if (!set) return _logic[key] + "\n";
					if (value < 0) return "Invalid arguments\n";
					_logic[key] = a[a.Count - 1];
					return "";
				}
			}
			if (_vars.ContainsKey(name)) {
				if (rest.Trim() == "") return _vars[name] + "\n";
				_vars[name] = Unquote(rest);
				return "";
			}
			return "Unknown object or method!\n";
		}

		string ModManager(string line) {
			List<string> a = Args(line);
			if (a.Count >= 3 && a[0].Equals("getParam", StringComparison.OrdinalIgnoreCase)) {
				string value;
				return _params.TryGetValue(a[1] + "." + a[2], out value) ? value + "\n" : "Unknown parameter\n";
			}
			if (a.Count >= 4 && a[0].Equals("setParam", StringComparison.OrdinalIgnoreCase)) {
				if (!_params.ContainsKey(a[1] + "." + a[2])) return "Unknown parameter\n";
				_params[a[1] + "." + a[2]] = string.Join(" ", a.Skip(3));
				return "OK\n";
			}
			return "Invalid arguments\n";
		}

		string Script(Session session, string line) {
			string rest;
			string cmd = Head(line, out rest).ToLower();
			string[] a = rest.Split(' ');
			Player p;
			switch (cmd) {
				case "check":
					return "6.1\t" + (_trusted ? "r" : "n") + "\n";
				case "pl":
					return "PlayerID\tName\tTeam\tIsConnected\tIsAlive\tProfileID\tIPAddress\tPing\tKills\tDeaths\tScore\tKit\tConnectedAt\tMapPosition\tHash\n"
						+ string.Concat(_players.Select(x => string.Join("\t", new object[] {
							x.Id, x.Name, x.Team, 1, x.Alive ? 1 : 0, x.ProfileId, x.Ip, x.Ping, x.Kills, x.Deaths, x.Score,
							_logic["TeamFlag." + x.Team] + "_assault", 0, "0,0," + x.Height, x.Hash }) + "\n"));
				case "si":
					int elapsed = (int) (DateTime.UtcNow - _roundStart).TotalSeconds, limit = int.Parse(_vars["sv.timeLimit"], Inv);
					return "ServerWallTime\tTeam1Name\tTeam2Name\tTeam1Players\tTeam2Players\tStatus\tRanked\tAutoBalanceEnabled\tModName\tGameMode\tMaxPlayers\tConnectedPlayers\tJoiningPlayers\tReservedSlots\tCurrentMap\tServerName\tTeam1Tickets\tTeam2Tickets\tTimeLimit\tSecondsElapsed\tSecondsRemaining\n"
						+ string.Join("\t", new object[] {
							(long) (DateTime.UtcNow - _started).TotalSeconds, _logic["TeamFlag.1"], _logic["TeamFlag.2"],
							_players.Count(x => x.Team == 1), _players.Count(x => x.Team == 2), _paused ? 4 : 1,
							_vars["sv.ranked"], _vars["sv.autoBalanceTeam"], "bf2142", _current.Mode, _vars["sv.maxPlayers"],
							_players.Count, 0, _vars["sv.numReservedSlots"], _current.Name, _vars["sv.serverName"],
							_logic["Tickets.1"], _logic["Tickets.2"], limit, elapsed, limit - elapsed }) + "\n";
				case "pause":
				case "unpause":
					_paused = cmd == "pause";
					return "";
				case "setadminname":
					session.AdminName = rest.Trim();
					return "";
				case "adminlist":
					return string.Concat(_sessions.Where(s => s.AdminName != "").Select(s => s.AdminName + "\n"));
				case "adminchat":
					string[] am = rest.Split(new[] { '\t' }, 2);
					if (am.Length < 2) return "Invalid arguments\n";
					AddChat(am[0], 0, "Admin", "", am[1]);
					return "";
				case "clientchatbuffer":
					string lines = string.Concat(_chat.Skip(session.ChatCursor).Select(c => c.Value + "\n"));
					session.ChatCursor = _chat.Count;
					return lines;
				case "serverchatbuffer":
					// The whole buffer read, the session's client buffer starts after it.
					session.ChatCursor = _chat.Count;
					return string.Concat(_chat.Select(c => c.Value + "\n"));
				case "chatfiles":
					return string.Concat(_chat.Select(c => ChatFile(c.Key)).Distinct().Select(f => f + "\n"));
				case "chatfile":
					return string.Concat(_chat.Where(c => ChatFile(c.Key) == rest.Trim()).Select(c => c.Value + "\n"));
				case "killplayer":
					if ((p = FindPlayer(a)) == null) return "Invalid player id\n";
					p.Alive = false;
					p.Deaths++;
					return "";
				case "switchplayer":
					if ((p = FindPlayer(a)) == null) return "Invalid player id\n";
					p.Team = 3 - p.Team;
					return "";
				case "flingplayer":
					int height;
					if ((p = FindPlayer(a)) == null || a.Length < 2 || !int.TryParse(a[1], out height)) return "Invalid arguments\n";
					p.Height += height;
					return "";
				case "banplayer": {
					// id method perm|round|seconds reason...
					string[] b = rest.Split(new[] { ' ' }, 4);
					int seconds;
					if ((p = FindPlayer(b)) == null || b.Length < 3 || (b[1] != "Key" && b[1] != "Address")) return "Invalid arguments\n";
					string period = b[2] == "perm" || b[2] == "round" ? b[2] : int.TryParse(b[2], out seconds) ? seconds.ToString(Inv) : null;
					if (period == null) return "Invalid ban time\n";
					_bans.Add(new[] { BanTime(DateTime.UtcNow), p.Name, b[1], period, p.Ip, p.Hash, p.ProfileId.ToString(Inv),
						session.AdminName != "" ? session.AdminName : "Admin", b.Length > 3 ? b[3] : "" });
					_players.Remove(p);
					return "";
				}
				case "unban":
					string target = rest.Trim();
					int removed = _bans.RemoveAll(b => BanKey(b) == target);
					return removed > 0 ? "Unban successful: " + target + "\n" : "Unban failed: " + target + " is not banned\n";
				case "banlist":
					return string.Join("\t", BanFields) + "\n" + string.Concat(_bans.Select(b => string.Join("\t", b) + "\n"));
				case "addban": {
					string[] f = rest.Split('\t');
					if (f.Length != BanFields.Length || (f[2] != "Key" && f[2] != "Address") || _bans.Any(b => b[2] == f[2] && BanKey(b) == BanKey(f)))
						return "0\n";
					if (f[0] == "") f[0] = BanTime(DateTime.UtcNow);
					_bans.Add(f);
					return "1\n";
				}
				case "editban": {
					string[] f = rest.Split('\t');
					int i = _bans.FindIndex(b => BanKey(b) == f[0]);
					if (f.Length != BanFields.Length + 1 || i < 0 || (f[3] != "Key" && f[3] != "Address")) return "0\n";
					string[] ban = f.Skip(1).ToArray();
					if (ban[0] == "") ban[0] = _bans[i][0];
					_bans[i] = ban;
					return "1\n";
				}
			}
			return "unknown command: 'bf2cc " + cmd + "'\n";
		}

		Player FindPlayer(IList<string> a) {
			int id;
			return a.Count > 0 && int.TryParse(a[0], out id) ? _players.Find(x => x.Id == id) : null;
		}

		static string BanKey(string[] ban) { return ban[2] == "Key" ? ban[5] : ban[4]; }

		static string BanTime(DateTime utc) { return utc.ToString("ddd MMM dd HH:mm:ss yyyy", CultureInfo.GetCultureInfo("en-US")); }

		static string ChatFile(DateTime t) { return "chat_" + t.ToString("yyyyMMdd", Inv) + ".log"; }

		/// <summary>
		/// Chat lines come only from the admin commands here (game.sayAll and adminchat), since no
		/// players are connected to type messages, unlike a live server where player chat also
		/// fills the buffer.
		/// </summary>
		void AddChat(string player, int team, string channel, string group, string message) {
			DateTime now = DateTime.Now;
			_chat.Add(new KeyValuePair<DateTime, string>(now, string.Join("\t", now.ToString("HH:mm:ss", Inv), player, team.ToString(Inv), channel, group, message.Replace("\t", " "))));
		}

		void RunLevel(int index) {
			_current = _maps[index];
			_currentIndex = index;
			_nextIndex = (index + 1) % _maps.Count;
			NewRound();
		}

		void NewRound() {
			_roundStart = DateTime.UtcNow;
			_paused = false;
			_logic["Tickets.1"] = _logic["DefaultTickets.1"];
			_logic["Tickets.2"] = _logic["DefaultTickets.2"];
			foreach (Player p in _players) {
				p.Score = p.Kills = p.Deaths = p.Height = 0;
				p.Alive = true;
			}
		}
	}
}
