/*
 * Exercises Util.Profile against a fresh folder under the temp path. The constructor creates that
 * folder and points the static Util.Path.RootPath at it, and the Write helper puts .con or
 * .profile files there. The tests then check three things: GenerateDefaultProfile builds GameInfo,
 * ServerInfo and RunningMaps tables from a settings file and a map list, skipping lines it cannot
 * parse; saved profiles can be listed, read back and deleted; and the protected or broken cases
 * are reported as errors.
 */
using System;
using System.Data;
using System.IO;
using System.Linq;
using LorlaLio.BF2.Server.RCON;
using LorlaLio.BF2.Server.Util;
using Xunit;

namespace LorlaLio.BF2.Server.Tests {
	/// <summary>
	/// Util.Profile's jobs on disk: default profile from .con files, save, list, get, delete.
	/// </summary>
	[Collection("Profiles")]
	public class ProfileTests : IDisposable {
		/// <summary>
		/// The "N" GUID format adds 32 hex digits without hyphens, so each test instance gets its
		/// own folder.
		/// </summary>
		private readonly string _dir = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "profiles" + Guid.NewGuid().ToString("N"));

		public ProfileTests() {
			Directory.CreateDirectory(_dir);
			// Profile resolves its files under this root, so it must be set before any Profile
			// call.
			Util.Path.RootPath = _dir;
		}

		public void Dispose() {
			// Cleared before the recursive delete so no later call resolves into a removed folder.
			Util.Path.RootPath = null;
			Directory.Delete(_dir, true);
		}

		/// <summary>
		/// Returns the full path because GenerateDefaultProfile takes file paths, not names.
		/// </summary>
		private string Write(string name, string text) {
			string file = System.IO.Path.Combine(_dir, name);
			File.WriteAllText(file, text);
			return file;
		}

		[Fact]
		public void DefaultProfileReadsSettingsAndMapList() {
			// The last line is not a setting; it must be skipped without an error.
			string settings = Write("serversettings.con",
				"sv.serverName \"My Test Server\"\nsv.maxPlayers 20\nsv.timeLimit 1800\nsv.punkBuster 0\nnot a setting line\n");
			// "broken" is skipped too, which is why only two RunningMaps rows are expected.
			string maps = Write("maplist.con",
				"maplist.append camp_gibraltar gpm_cq 64\nmaplist.append suez_canal gpm_ti\nbroken\n");

			DataSet ds = Profile.GenerateDefaultProfile(settings, maps);

			DataRow game = ds.Tables["GameInfo"].Rows[0];
			Assert.Equal("My Test Server", game["ServerName"]);
			Assert.Equal(20, game["MaxPlayers"]);
			// 1800 from the file becomes 30 (1800 / 60).
			Assert.Equal(30, game["TimeLimit"]);
			Assert.Equal(false, ds.Tables["ServerInfo"].Rows[0]["PunkbusterEnabled"]);
			DataTable running = ds.Tables["RunningMaps"];
			Assert.Equal(2, running.Rows.Count);
			// Order follows the line order of maplist.con, starting at 0.
			Assert.Equal(new object[] { 0, 1 }, running.Rows.Cast<DataRow>().Select(r => r["Order"]));
			Assert.Equal("camp_gibraltar", running.Rows[0]["MapName"]);
			Assert.Equal(64, running.Rows[0]["MaxPlayers"]);
			Assert.Equal("gpm_ti", running.Rows[1]["GameMode"]);
			// No size given: derived from MaxPlayers 20, rounded up to 32.
			Assert.Equal(32, running.Rows[1]["MaxPlayers"]);
		}

		[Fact]
		public void EmptyMapListFallsBackToOneMap() {
			// Empty files still give one fallback map and a default server name.
			DataSet ds = Profile.GenerateDefaultProfile(Write("serversettings.con", ""), Write("maplist.con", ""));
			Assert.Equal(1, ds.Tables["RunningMaps"].Rows.Count);
			Assert.Equal("gulf_of_oman", ds.Tables["RunningMaps"].Rows[0]["MapName"]);
			Assert.Equal("Yet Another BF2CC Hosted Server", ds.Tables["GameInfo"].Rows[0]["ServerName"]);
		}

		[Fact]
		public void ProfileIsSavedListedReadAndDeleted() {
			// An empty map-list path still gives one running map, which survives the save as
			// checked below.
			DataSet ds = Profile.GenerateDefaultProfile(Write("serversettings.con", "sv.serverName Saved\n"), "");
			Profile.SaveProfile("mine", ds);

			// Names come back without the .profile extension.
			Assert.Equal(new[] { "mine" }, Profile.GetList());
			DataSet back = Profile.GetProfile("mine");
			Assert.Equal("Saved", back.Tables["GameInfo"].Rows[0]["ServerName"]);
			Assert.Equal(1, back.Tables["RunningMaps"].Rows.Count);

			Profile.DeleteProfile("mine");
			Assert.Empty(Profile.GetList());
			Assert.Throws<ApplicationException>(() => Profile.GetProfile("mine"));
		}

		[Fact]
		public void DefaultProfileCannotBeDeleted() {
			Profile.SaveProfile("default", Profile.GenerateDefaultProfile("", ""));
			// "Default" differs only in case from the saved name and is still refused, and the
			// file stays listed.
			Assert.Throws<ApplicationException>(() => Profile.DeleteProfile("Default"));
			Assert.Equal(new[] { "default" }, Profile.GetList());
		}

		[Fact]
		public void InvalidProfileXmlIsReported() {
			Write("broken.profile", "<Profile><GameInfo>");
			ApplicationException e = Assert.Throws<ApplicationException>(() => Profile.GetProfile("broken"));
			Assert.StartsWith("FATAL ERROR Trying to Read the Profile", e.Message);
			// LoadProfile returns these messages as text instead of throwing.
			Assert.Equal("Could not load profile broken, XML file is invalid.", Profile.LoadProfile("broken", new Command()));
			Assert.Equal("Profile gone does not exist.", Profile.LoadProfile("gone", new Command()));
		}
	}
}
