// Stand-in for the 2142cc daemon (see Program.cs): the in-memory state every published service
// shares: admin accounts and roles, sessions, the daemon log with its log and chat files, and
// the running state of the stand-in game server.
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Threading;
using LorlaLio.BF2.Server;
using LorlaLio.BF2.Server.Data;
using LorlaLio.BF2.Server.RCON;
using LorlaLio.BF2.Server.Util;

namespace Daemon {
	static class State {
		public static string Version = "200";
		public const string AdminGroup = "Administrators";
		public const int SessionTimeoutSeconds = 120;
		public const int KickGraceSeconds = 6;
		public const string ModName = "bf2142";

		/// <summary>
		/// The group rights the client's admin form edits (frmUsers.SaveRolesForGroup).
		/// </summary>
		public static readonly string[] Rights = {
			"r_Kick", "r_Ban", "r_ManageBanList", "r_EditBF2Settings", "r_ShutdownServer", "r_RestartServer",
			"r_ChangeMap", "r_EditMapList", "r_EditAutoAdminSettings", "r_EditAutoMessages", "r_DaemonOptions",
			"r_EditVOIPSettings", "r_CreateProfiles", "r_EditProfiles", "r_LoadProfiles", "r_CustomCommands",
		};

		class Sess {
			public string User;
			public DateTime LoginTime, LastTick;
		}

		public static readonly object Sync = new object();
		public static dsdUsers Users = new dsdUsers();
		public static dsdDaemonInfo DaemonInfo = new dsdDaemonInfo();
		public static dsdAA AutoAdmin = new dsdAA();
		public static dsdIGA IGA = new dsdIGA();
		static readonly Dictionary<string, Sess> Sessions = new Dictionary<string, Sess>();
		static readonly Dictionary<string, string> Challenges = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
		static readonly dsdLog Log = new dsdLog();
		static int _lastLogID;
		public static string LogFolder;

		public static Connection Con = new Connection();
		static string _host, _password;
		static int _port;
		public static bool Running;
		public static int Status;
		public static DateTime StatusChanged = DateTime.Now;
		public static string StartupProfile = "default";

		public static void Init(string args, string admin, string password, string host, int port, string rconPassword) {
			_host = host;
			_port = port;
			_password = rconPassword;
			LogFolder = System.IO.Path.Combine(LorlaLio.BF2.Server.Util.Path.RootPath, "logs");
			Directory.CreateDirectory(LogFolder);

			Users.Groups.Rows.Add(NewRow(Users.Groups, "GroupName", AdminGroup));
			foreach (string r in Rights)
				Users.GroupProperties.Rows.Add(NewRow(Users.GroupProperties, "GroupName", AdminGroup, "PropName", r, "PropValue", "1"));
			Users.GroupProperties.Rows.Add(NewRow(Users.GroupProperties, "GroupName", AdminGroup, "PropName", "p_MaxBanTime", "PropValue", "0"));
			Users.Users.Rows.Add(NewRow(Users.Users, "Username", admin, "Password", Password.GenerateMD5Hash(password),
				"IsEnabled", true, "Notes", "", "GroupName", AdminGroup));
			Users.AcceptChanges();

			DaemonInfo.DaemonInfo.Rows.Add(NewRow(DaemonInfo.DaemonInfo, "NetSettingsLocked", false, "DemoRecordingLocked", false,
				"DaemonArgsPassed", args, "PlayerLimit", 64, "ModName", ModName));
			DaemonInfo.AcceptChanges();
			// Thresholds start inside the ranges the client's auto-admin form accepts (its own fallbacks).
			AutoAdmin.AutoAdmin.Rows.Add(NewRow(AutoAdmin.AutoAdmin, "AutoAdminID", 1, "SmartBalanceThreshold", 2,
				"IdleKickMinutes", 5, "HighPingThreshold", 350, "NegativeScoreKickThreshold", -10));
			AutoAdmin.AcceptChanges();

			if (!File.Exists(LorlaLio.BF2.Server.Util.Profile.GetProfileFilename("default")))
				RestoreDefaultProfile();
			AddLog(-1, "Daemon started", "");
			if (Con.Open(_host, _port, _password, 3000))
				SetStatus(true, 1);
		}

		/// <summary>
		/// A row with every column that has no default at its type's default (the client reads
		/// most of them typed, which fails on null), then the given name/value pairs.
		/// </summary>
		public static DataRow NewRow(DataTable t, params object[] values) {
			DataRow r = t.NewRow();
			foreach (DataColumn c in t.Columns) {
				if (r[c] != DBNull.Value)
					continue;
				if (c.DataType == typeof(string))
					r[c] = "";
				else if (c.DataType == typeof(DateTime))
					r[c] = DateTime.Now;
				else if (c.DataType.IsValueType)
					r[c] = Activator.CreateInstance(c.DataType);
			}
			for (int i = 0; i + 1 < values.Length; i += 2)
				r[(string) values[i]] = values[i + 1];
			return r;
		}

		public static T Copy<T>(T ds) where T : DataSet {
			lock (Sync)
				return (T) ds.Copy();
		}

		#region Sessions and roles

		/// <summary>
		/// The user of the session; SessionException for an unknown or expired token, and
		/// PermissionException unless the user holds one of anyOf (r_Administrator holds all).
		/// </summary>
		public static string User(string token, params string[] anyOf) {
			lock (Sync) {
				Expire();
				Sess s;
				if (token == null || !Sessions.TryGetValue(token, out s))
					throw new SessionException("Your daemon session is not valid. Please log in again.");
				if (anyOf.Length > 0) {
					List<string> roles = Roles(s.User);
					if (!roles.Contains("r_Administrator") && !anyOf.Any(roles.Contains))
						throw new PermissionException(string.Format("{0} does not have the permission ({1}) for this action.",
							s.User, string.Join(" or ", anyOf)));
				}
				return s.User;
			}
		}

		static DataRow FindUser(string name) {
			return Users.Users.Rows.Cast<DataRow>().FirstOrDefault(r => string.Equals(r["Username"] as string, name, StringComparison.OrdinalIgnoreCase));
		}

		public static List<string> Roles(string user) {
			List<string> roles = new List<string>();
			DataRow u = FindUser(user);
			if (u == null)
				return roles;
			string group = u["GroupName"] as string ?? "";
			if (group == AdminGroup)
				roles.Add("r_Administrator");
			foreach (DataRow p in Users.GroupProperties.Rows)
				if (p["GroupName"] as string == group && (p["PropName"] as string ?? "").StartsWith("r_") && (p["PropValue"] as string) == "1")
					roles.Add(p["PropName"] as string);
			return roles;
		}

		/// <summary>
		/// The properties of the user's group, then the user's own (PropName/PropValue).
		/// </summary>
		public static dsdProperties Properties(string user) {
			dsdProperties ds = new dsdProperties();
			DataTable t = ds.Properties;
			lock (Sync) {
				DataRow u = FindUser(user);
				foreach (DataRow p in Users.GroupProperties.Rows)
					if (u != null && p["GroupName"] as string == u["GroupName"] as string)
						t.Rows.Add(p["PropName"], p["PropValue"]);
				foreach (DataRow p in Users.UserProperties.Rows)
					if (string.Equals(p["Username"] as string, user, StringComparison.OrdinalIgnoreCase))
						t.Rows.Add(p["PropName"], p["PropValue"]);
			}
			return ds;
		}

		public static string Challenge(string user) {
			lock (Sync) {
				string c = Guid.NewGuid().ToString("N");
				Challenges[user ?? ""] = c;
				return c;
			}
		}

		/// <summary>
		/// A token, or "VERSIONERROR,client,daemon" for a client version other than ours.
		/// </summary>
		public static string Login(string user, string hash, string clientVersion) {
			if (clientVersion != Version)
				return string.Format("VERSIONERROR,{0},{1}", clientVersion, Version);
			string token;
			lock (Sync) {
				string challenge;
				DataRow u = FindUser(user);
				if (user == null || !Challenges.TryGetValue(user, out challenge) || u == null
					|| Password.GenerateMD5Hash(challenge + u["Password"]) != hash)
					throw new SessionException("Username or password invalid.");
				Challenges.Remove(user);
				if (!true.Equals(u["IsEnabled"]))
					throw new SessionException("This User Account is DISABLED. Please contact the server administrator.");
				token = Guid.NewGuid().ToString("N");
				Sessions[token] = new Sess { User = u["Username"] as string, LoginTime = DateTime.Now, LastTick = DateTime.Now };
			}
			AddLog(104, "Logged in", user);
			return token;
		}

		public static void Tick(string token) {
			User(token);
			lock (Sync)
				Sessions[token].LastTick = DateTime.Now;
		}

		public static void Logout(string token) {
			string user = User(token);
			lock (Sync)
				Sessions.Remove(token);
			AddLog(104, "Logged out", user);
		}

		/// <summary>
		/// Ends every session of the user. The client that owns one leaves on log type 107; the
		/// sessions end KickGraceSeconds after that entry, so that client, which polls the log
		/// every few seconds, can still read it.
		/// </summary>
		public static void Disconnect(string byUser, string user) {
			List<string> tokens;
			lock (Sync)
				tokens = Sessions.Where(s => string.Equals(s.Value.User, user, StringComparison.OrdinalIgnoreCase)).Select(s => s.Key).ToList();
			if (tokens.Count == 0)
				throw new ApplicationException(user + " is not connected.");
			AddLog(107, "Session disconnected: " + user, byUser);
			Thread t = new Thread(() => {
				Thread.Sleep(KickGraceSeconds * 1000);
				lock (Sync)
					tokens.ForEach(k => Sessions.Remove(k));
				AddLog(104, "Sessions changed", byUser);
			});
			t.IsBackground = true;
			t.Start();
		}

		public static void ChangePassword(string token, string currentHash, string newHash) {
			string user = User(token);
			lock (Sync) {
				DataRow u = FindUser(user);
				if (u["Password"] as string != currentHash)
					throw new PermissionException("The current password is wrong.");
				u["Password"] = newHash;
				Users.AcceptChanges();
			}
			AddLog(106, "Password changed", user);
		}

		public static DataSet SessionList() {
			DataSet ds = new DataSet("Sessions");
			DataTable t = ds.Tables.Add("Sessions");
			t.Columns.Add("Username");
			t.Columns.Add("LoginTime", typeof(DateTime));
			t.Columns.Add("LastTick", typeof(DateTime));
			lock (Sync) {
				Expire();
				foreach (Sess s in Sessions.Values)
					t.Rows.Add(s.User, s.LoginTime, s.LastTick);
			}
			return ds;
		}

		/// <summary>
		/// Sessions not ticked for SessionTimeoutSeconds end; called under Sync.
		/// </summary>
		static void Expire() {
			List<string> old = Sessions.Where(s => (DateTime.Now - s.Value.LastTick).TotalSeconds > SessionTimeoutSeconds).Select(s => s.Key).ToList();
			foreach (string t in old) {
				AddLog(104, "Session timed out", Sessions[t].User);
				Sessions.Remove(t);
			}
		}

		/// <summary>
		/// Replaces the accounts. Passwords not yet hashed (not 32 characters, as the client's
		/// admin form tells them apart) are stored as their MD5.
		/// </summary>
		public static void SaveUsers(string user, dsdUsers ds) {
			lock (Sync) {
				dsdUsers copy = new dsdUsers();
				copy.Merge(ds);
				foreach (DataRow r in copy.Users.Rows)
					if (r.RowState != DataRowState.Deleted && (r["Password"] as string ?? "").Length != 32)
						r["Password"] = Password.GenerateMD5Hash(r["Password"] as string ?? "");
				copy.AcceptChanges();
				Users = copy;
			}
			AddLog(106, "Admin accounts changed", user);
		}

		#endregion

		#region Log, log files and chat files

		public static void AddLog(int type, string text, string user) {
			lock (Sync) {
				Log.Logs.Rows.Add(NewRow(Log.Logs, "LogID", ++_lastLogID, "CreatedOn", DateTime.Now,
					"LogText", text, "Username", user ?? "", "LogTypeID", type));
				Log.AcceptChanges();
				File.AppendAllText(LogFile("daemon"), string.Format("{0:yyyy-MM-dd HH:mm:ss}\t{1}\t{2}\t{3}{4}",
					DateTime.Now, type, user, text, Environment.NewLine));
			}
		}

		/// <summary>
		/// Entries after lastLogID; all of them for -1.
		/// </summary>
		public static dsdLog Logs(int lastLogID) {
			dsdLog ds = new dsdLog();
			lock (Sync)
				foreach (DataRow r in Log.Logs.Rows)
					if ((int) r["LogID"] > lastLogID)
						ds.Logs.ImportRow(r);
			return ds;
		}

		public static void AppendChat(string[] lines) {
			lock (Sync)
				if (lines.Length > 0)
					File.AppendAllLines(LogFile("chat"), lines);
		}

		static string LogFile(string kind) {
			return System.IO.Path.Combine(LogFolder, string.Format("{0}_{1:yyyyMMdd}.log", kind, DateTime.Now));
		}

		public static string[] ListFiles(string kind) {
			return Directory.GetFiles(LogFolder, kind + "_*.log").Select(f => System.IO.Path.GetFileName(f)).OrderBy(f => f).ToArray();
		}

		public static byte[] ReadFile(string kind, string name) {
			name = System.IO.Path.GetFileName(name ?? "");
			if (!name.StartsWith(kind + "_"))
				throw new FileNotFoundException("No such file: " + name);
			lock (Sync)
				return File.ReadAllBytes(System.IO.Path.Combine(LogFolder, name));
		}

		#endregion

		#region Game server process

		static void SetStatus(bool running, int status) {
			lock (Sync) {
				Running = running;
				Status = status;
				StatusChanged = DateTime.Now;
			}
		}

		/// <summary>
		/// Logs type 0, then opens the RCON link, applies the startup profile and runs its first
		/// map in the background; the status stays Starting (-1) until then. Type 1 if the server
		/// cannot be reached.
		/// </summary>
		public static void StartServer(string user) {
			lock (Sync) {
				if (Running)
					return;
				SetStatus(true, -1);
			}
			AddLog(0, "BF2 server starting", user);
			Thread t = new Thread(() => {
				if (!Con.Open(_host, _port, _password, 10000)) {
					SetStatus(false, 0);
					AddLog(1, string.Format("BF2 server could not be started: no answer on {0}:{1}", _host, _port), user);
					return;
				}
				try {
					Command cmd = new Command(Con);
					string diff = LorlaLio.BF2.Server.Util.Profile.LoadProfile(StartupProfile, cmd);
					cmd.ChangeMap(0); // a started server loads the first map of its list
					AddLog(-1, "Profile '" + StartupProfile + "' applied. " + diff, user);
				} catch (Exception e) {
					AddLog(-1, "Profile '" + StartupProfile + "' not applied: " + e.Message, user);
				}
				SetStatus(true, 1);
				AddLog(-1, "BF2 server started", user);
			});
			t.IsBackground = true;
			t.Start();
		}

		public static void StopServer(string user) {
			lock (Sync) {
				if (!Running)
					return;
				SetStatus(false, 0);
			}
			Con.Close();
			AddLog(1, "BF2 server stopped", user);
		}

		#endregion

		/// <summary>
		/// Deletes every profile and writes a new default one, which becomes the startup profile.
		/// </summary>
		public static void RestoreDefaultProfile() {
			LorlaLio.BF2.Server.Util.Profile.DeleteAllProfiles();
			LorlaLio.BF2.Server.Util.Profile.SaveProfile("default", LorlaLio.BF2.Server.Util.Profile.GenerateDefaultProfile("", ""));
			StartupProfile = "default";
		}
	}
}
