// Stand-in for the 2142cc daemon (see Program.cs): the daemon's own services, plain
// implementations over the in-memory State.
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using LorlaLio.BF2.Server;
using LorlaLio.BF2.Server.Data;

namespace Daemon {
	/// <summary>
	/// These services work only on State, apart from the screenshots, which PunkbusterSvc keeps in
	/// its own dictionary. ProcessSvc is the only one that reaches the RCON link, through
	/// State.StartServer and StopServer. Stored DataSets, and the ones that GetUsers,
	/// GetDaemonInfo, GetAutoAdminInfo and GetIGA return, are copies taken under State.Sync. A
	/// caller's later edits to them therefore do not reach the daemon's state.
	/// </summary>
	public class SessionSvc : Svc, ISession {
		public string GetChallengeHash(string Username) { return State.Challenge(Username); }
		public string Login(string Username, string PasswordHash, string ClientVersion) { return State.Login(Username, PasswordHash, ClientVersion); }
		public void Logout(string Token) { State.Logout(Token); }
		public void Tick(string Token) { State.Tick(Token); }
		public string[] GetRoles(string Token) { lock (State.Sync) return State.Roles(State.User(Token)).ToArray(); }
		public DataSet GetProperties(string Token) { return State.Properties(State.User(Token)); }
		public void ChangePassword(string Token, string CurrentPasswordHash, string NewPasswordHash) { State.ChangePassword(Token, CurrentPasswordHash, NewPasswordHash); }
		public DataSet GetList(string Token) { State.User(Token); return State.SessionList(); }
		public string GetDaemonVersion() { return State.Version; }
		public void DisconnectAdmin(string Token, string AdminName) { State.Disconnect(State.User(Token, "r_Administrator"), AdminName); }
	}

	public class UserSvc : Svc, IUser {
		public dsdUsers GetUsers(string Token) { State.User(Token, "r_Administrator"); return State.Copy(State.Users); }
		public void SaveUsers(string Token, dsdUsers dsUsers) { State.SaveUsers(State.User(Token, "r_Administrator"), dsUsers); }

		/// <summary>
		/// The rights and the one property (p_MaxBanTime) an admin group can be given.
		/// </summary>
		public dsdProperties GetAvailProperties(string Token) {
			State.User(Token);
			dsdProperties ds = new dsdProperties();
			foreach (string r in State.Rights.Concat(new[] { "p_MaxBanTime" }))
				ds.Properties.Rows.Add(r, null);
			return ds;
		}
	}

	public class LogSvc : Svc, ILog {
		public dsdLog GetLogs(string Token) { State.User(Token); return State.Logs(-1); }
		public dsdLog GetLogsFrom(string Token, int LastLogID) { State.User(Token); return State.Logs(LastLogID); }
		public string[] GetListLogFiles(string Token) { State.User(Token); return State.ListFiles("daemon"); }
		public byte[] GetLogFile(string Token, string LogFileName) { State.User(Token); return State.ReadFile("daemon", LogFileName); }
		public string[] GetListChatFiles(string Token) { State.User(Token); return State.ListFiles("chat"); }
		public byte[] GetChatFile(string Token, string LogFileName) { State.User(Token); return State.ReadFile("chat", LogFileName); }
		public void WriteLogEntry(string Token, string LogText) { State.AddLog(-1, LogText, State.User(Token)); }
	}

	public class DaemonSvc : Svc, IDaemon {
		public dsdDaemonInfo GetDaemonInfo(string Token) { State.User(Token); return State.Copy(State.DaemonInfo); }

		public void SetDaemonInfo(string Token, dsdDaemonInfo dsDaemonInfo) {
			State.User(Token, "r_DaemonOptions");
			lock (State.Sync)
				State.DaemonInfo = (dsdDaemonInfo) dsDaemonInfo.Copy();
		}

		/// <summary>
		/// Not called by the client.
		/// </summary>
		public void Restart(string Token) { throw new NotSupportedException("The stand-in daemon does not restart itself."); }

		public void RestoreProfiles(string Token) {
			string user = State.User(Token, "r_CreateProfiles");
			lock (State.Sync)
				State.RestoreDefaultProfile();
			State.AddLog(103, "Profiles restored to the default profile", user);
		}
	}

	public class AutoAdminSvc : Svc, IAutoAdmin {
		public dsdAA GetAutoAdminInfo(string Token) { State.User(Token); return State.Copy(State.AutoAdmin); }

		public void SetAutoAdminInfo(string Token, dsdAA dsAA) {
			string user = State.User(Token, "r_EditAutoAdminSettings", "r_EditAutoMessages");
			lock (State.Sync)
				State.AutoAdmin = (dsdAA) dsAA.Copy();
			State.AddLog(-1, "Auto-admin settings changed", user);
		}
	}

	/// <summary>
	/// In-game admin aliases; these calls take no token.
	/// </summary>
	public class IGASvc : Svc, IIGA {
		public dsdIGA GetIGA() { return State.Copy(State.IGA); }

		public void SaveIGA(dsdIGA ds) {
			lock (State.Sync)
				State.IGA = (dsdIGA) ds.Copy();
		}
	}

	/// <summary>
	/// Screenshots are numbered pb000001.png, pb000002.png, ... in request order; the image is
	/// drawn here at the requested size with the player's name, as no game client sends one.
	/// </summary>
	public class PunkbusterSvc : Svc, IPunkbuster {
		readonly SortedDictionary<string, byte[]> _shots = new SortedDictionary<string, byte[]>(StringComparer.Ordinal);
		int _last;

		public string RequestScreenshot(string Token, string PlayerName, int Width, int Height, int XPct, int YPct, int SampleRate) {
			string user = State.User(Token);
			byte[] png;
			using (Bitmap b = new Bitmap(Math.Max(Width, 1), Math.Max(Height, 1)))
			using (Graphics g = Graphics.FromImage(b))
			using (Font f = new Font(FontFamily.GenericSansSerif, 10))
			using (MemoryStream ms = new MemoryStream()) {
				g.Clear(Color.DarkOliveGreen);
				g.DrawString(PlayerName, f, Brushes.White, b.Width * XPct / 100f, b.Height * YPct / 100f);
				b.Save(ms, ImageFormat.Png);
				png = ms.ToArray();
			}
			string name;
			lock (_shots) {
				name = string.Format("pb{0:000000}.png", ++_last);
				_shots[name] = png;
			}
			State.AddLog(-1, string.Format("Screenshot of {0} saved as {1}", PlayerName, name), user);
			return string.Format("Screenshot of {0} requested: {1}", PlayerName, name);
		}

		/// <summary>
		/// The names after FromScreenshot.
		/// </summary>
		public string[] GetListScreenshots(string Token, string FromScreenshot) {
			State.User(Token);
			lock (_shots)
				return _shots.Keys.Where(n => string.CompareOrdinal(n, FromScreenshot ?? "") > 0).ToArray();
		}

		public void DeleteScreenshots(string Token, string[] Screenshots) {
			State.User(Token);
			lock (_shots)
				foreach (string s in Screenshots)
					_shots.Remove(s);
		}

		public void DeleteAllScreenshots(string Token) {
			State.User(Token);
			lock (_shots)
				_shots.Clear();
		}

		public byte[] GetScreenshot(string Token, string ScreenshotName) {
			State.User(Token);
			lock (_shots) {
				byte[] png;
				if (!_shots.TryGetValue(ScreenshotName ?? "", out png))
					throw new FileNotFoundException("No such screenshot: " + ScreenshotName);
				return png;
			}
		}

		public bool DoesScreenshotExist(string Token, string ScreenshotName) {
			State.User(Token);
			lock (_shots)
				return _shots.ContainsKey(ScreenshotName ?? "");
		}
	}

	public class ProcessSvc : Svc, IProcess {
		public bool IsRunning(string Token) { State.User(Token); return State.Running; }
		public void Start(string Token) { State.StartServer(State.User(Token, "r_RestartServer")); }
		public void Shutdown(string Token) { State.StopServer(State.User(Token, "r_ShutdownServer")); }

		public void Restart(string Token) {
			string user = State.User(Token, "r_RestartServer");
			State.StopServer(user);
			State.StartServer(user);
		}
	}
}
