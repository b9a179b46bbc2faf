/*
 * Runs the RCON client (Command) and the Local adapters against a StandInServer hosted inside the
 * test process. StandInTest's constructor starts the server on port 0, reads the real port back
 * from _server.Port, seeds two players and logs in. Dispose disconnects before it stops the
 * server. Each RconTests fact drives one adapter over the shared Connection and reads the result
 * back, often through another adapter or a raw command, so every check covers a write and a read
 * of server state. RconProfileTests uses Util.Profile to read the running server's profile and
 * write a changed one back.
 */
using System;
using System.Data;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using BF2Server;
using LorlaLio.BF2.Server.Data;
using LorlaLio.BF2.Server.RCON;
using Xunit;

namespace LorlaLio.BF2.Server.Tests {
	/// <summary>
	/// Starts the stand-in game server in-process on a free loopback port with two players and
	/// logs in; each test gets its own server.
	/// </summary>
	public abstract class StandInTest : IDisposable {
		protected const string Password = "admin";
		protected readonly StandInServer _server;
		protected readonly Command _cmd = new Command();

		protected StandInTest() {
			// Port 0 lets the OS pick a free port. Alpha is the first seeded row, used as ID 0 in
			// the kick and switch tests, and Bravo is the second. Bravo's 32-character key is the
			// one the unban test passes back.
			_server = new StandInServer(0, Password, true, new[] {
				"Alpha,1,10,30,aaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaa,127.0.0.21",
				"Bravo,2,20,40,bbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbb,127.0.0.22",
			});
			_server.Start();
			// If login fails, construction fails, so no test runs without a connection.
			Assert.True(_cmd.Connect("127.0.0.1", _server.Port, Password, 10000));
		}

		public void Dispose() {
			_cmd.Disconnect();
			_server.Dispose();
		}

		/// <summary>
		/// The adapters are built on the Connection that _cmd holds after Connect.
		/// </summary>
		protected Connection Con {
			get { return _cmd.Connection; }
		}
	}

	/// <summary>
	/// The RCON client and the Local adapters against the stand-in game server.
	/// </summary>
	public class RconTests : StandInTest {
		[Fact]
		public void LoginAndCheckReportScriptRevisionAndTrustedMode() {
			// Expects script revision "6.1" first and a value starting with "r" second.
			string[] check = new Local.Server(Con).Check("");
			Assert.Equal("6.1", check[0]);
			Assert.StartsWith("r", check[1]);
		}

		[Fact]
		public void WrongPasswordIsRefused() {
			Command cmd = new Command();
			Assert.False(cmd.Connect("127.0.0.1", _server.Port, "wrong", 10000));
			// A refused login must leave WasConnected false.
			Assert.False(cmd.WasConnected);
		}

		[Fact]
		public void ClosedPortIsRefused() {
			// Binding to port 0 and then stopping the listener yields a port that nothing is
			// listening on; Connect must return false rather than throw.
			TcpListener probe = new TcpListener(IPAddress.Loopback, 0);
			probe.Start();
			int port = ((IPEndPoint) probe.LocalEndpoint).Port;
			probe.Stop();
			Assert.False(new Command().Connect("127.0.0.1", port, Password, 10000));
		}

		[Fact]
		public void GameSettingsAreReadAndWrittenBack() {
			Local.Game game = new Local.Game(Con);
			dsdGameInfo ds = game.GetGameInfo("");
			ds.GameInfo[0].ServerName = "Renamed";
			ds.GameInfo[0].TimeLimit = 20;
			// The whole edited DataSet is written back, then re-read below.
			game.SetGameInfo("", ds);

			dsdGameInfo again = game.GetGameInfo("");
			Assert.Equal("Renamed", again.GameInfo[0].ServerName);
			Assert.Equal(20, again.GameInfo[0].TimeLimit);
			// The server keeps the time limit in seconds.
			Assert.Equal("1200\n", new Local.Custom(Con).ExecCommand("", "exec sv.timeLimit"));
		}

		[Fact]
		public void MapListIsClearedAppendedChangedAndAdvanced() {
			Local.Map map = new Local.Map(Con);
			// Clearing first means only the three appended maps are in the list, not the server's
			// starting ones.
			map.ClearMaplist("");
			map.AppendMap("", "camp_gibraltar", "gpm_cq", 32);
			map.AppendMap("", "gulf_of_oman", "gpm_cq", 64);
			map.AppendMap("", "minsk", "gpm_ti", 32);
			dsdMapInfo maps = map.GetMapList("");
			Assert.Equal(new[] { "camp_gibraltar", "gulf_of_oman", "minsk" }, maps.RunningMaps.Cast<dsdMapInfo.RunningMapsRow>().Select(r => r.MapName).ToArray());

			// The display name "Gulf Of Oman" matches gulf_of_oman at index 1, so current becomes
			// 1 and next becomes 2.
			map.ChangeMapByName("", "Gulf Of Oman", "gpm_cq", "64");
			Assert.Equal(1, map.GetCurrentMap(""));
			Assert.Equal(2, map.GetNextMap(""));

			// After the next map is forced to 0, running the next level makes 0 current and 1
			// next.
			map.SetNextMap("", 0);
			map.RunNextLevel("");
			Assert.Equal(0, map.GetCurrentMap(""));
			Assert.Equal(1, map.GetNextMap(""));
		}

		[Fact]
		public void ChangeToMapOutsideTheListLeavesNoCurrentIndex() {
			Local.Map map = new Local.Map(Con);
			// "Great Wall" is not in the list, so the current index is -1, while the snapshot
			// shows the name as "greatwall".
			map.ChangeMapByName("", "Great Wall", "gpm_cq", "");
			Assert.Equal(-1, map.GetCurrentMap(""));
			Assert.Equal("greatwall", _cmd.GetServerSnapshot().Tables[0].Rows[0]["CurrentMap"]);
		}

		[Fact]
		public void KickRemovesThePlayer() {
			Local.Player players = new Local.Player(Con);
			players.KickPlayerByID("", 0);
			Assert.Equal(new[] { "Bravo" }, players.GetPlayerList("").PlayerList.Cast<dsdPlayerList.PlayerListRow>().Select(r => r.Name).ToArray());
		}

		[Fact]
		public void BanByKeyThenUnban() {
			Local.Player players = new Local.Player(Con);
			// This name is expected in the ban record's "by" column.
			new Local.Chat(Con).SetAdminName("", "Boss");
			// ID 1 is Bravo; the period is passed and stored as text.
			players.BanPlayerByKey("", 1, "1800", "camping");

			DataSet bans = new DataSet();
			// GetBanHistory returns XML text, and the exact column order is checked.
			bans.ReadXml(new StringReader(players.GetBanHistory("")));
			DataRow ban = bans.Tables[0].Rows.Cast<DataRow>().Single();
			Assert.Equal(new[] { "datetime", "nick", "method", "period", "address", "cdkeyhash", "profileid", "by", "reason" },
				bans.Tables[0].Columns.Cast<DataColumn>().Select(c => c.ColumnName).ToArray());
			Assert.Equal("Bravo", ban["nick"]);
			Assert.Equal("1800", ban["period"]);
			Assert.Equal("Boss", ban["by"]);
			Assert.DoesNotContain("Bravo", players.GetPlayerList("").PlayerList.Cast<dsdPlayerList.PlayerListRow>().Select(r => r.Name));

			// Unbanning by Bravo's seeded key leaves no banned keys.
			Assert.StartsWith("Unban successful", players.UnBanPlayer("", "bbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbb"));
			Assert.Empty(players.GetBannedKeys(""));
		}

		[Fact]
		public void AddedBanIsEdited() {
			Local.Player players = new Local.Player(Con);
			Assert.True(players.MMAddBan("", "cccccccccccccccccccccccccccccccc", "Charlie", "127.0.0.30", "Boss", "spam", "77", "perm", "Key"));
			// The edit replaces key c...c with d...d, so only the new key is listed.
			Assert.True(players.MMEditBan("", "cccccccccccccccccccccccccccccccc", "dddddddddddddddddddddddddddddddd", "Charlie", "127.0.0.30", "Boss", "spam", "77", "3600", "Key"));
			Assert.Equal(new[] { "dddddddddddddddddddddddddddddddd" }, players.GetBannedKeys(""));
		}

		[Fact]
		public void SwitchMovesPlayerToTheOtherTeam() {
			Local.Player players = new Local.Player(Con);
			players.SwitchPlayer("", 0);
			// Alpha, ID 0, is expected on team 2 after the switch.
			Assert.Equal(2, players.GetPlayerList("").PlayerList.Cast<dsdPlayerList.PlayerListRow>().Single(r => r.Name == "Alpha").Team);
		}

		[Fact]
		public void ReservedSlotIsAddedAndRemoved() {
			Local.ReservedSlots slots = new Local.ReservedSlots(Con);
			slots.AddName("", "Alpha");
			slots.AddName("", "Bravo");
			slots.RemoveName("", "Alpha");
			Assert.Equal(new[] { "Bravo" }, slots.GetNames(""));
		}

		[Fact]
		public void SayReachesTheChatBufferOnce() {
			Local.Chat chat = new Local.Chat(Con);
			new Local.Game(Con).Say("", "hello there");

			string[] lines = chat.GetClientChatBuffer("");
			// The line is tab-separated: field 3 holds the message type and field 5 the text.
			string[] fields = lines.Single().Split('\t');
			Assert.True(fields.Length >= 6);
			Assert.Equal("ServerMessage", fields[3]);
			Assert.Equal("hello there", fields[5]);
			// A second read comes back empty, so reading the client buffer drains it, while the
			// server buffer still holds the line.
			Assert.Empty(chat.GetClientChatBuffer(""));
			Assert.Single(chat.GetServerChatBuffer(""));
		}

		[Fact]
		public void CustomCommandReturnsTheRawReply() {
			// The raw reply keeps its trailing newline.
			Assert.Equal("1\n", new Local.Custom(Con).ExecCommand("", "exec sv.save"));
		}
	}

	/// <summary>
	/// Util.Profile against the running stand-in. Profiles live in the static Util.Path.RootPath,
	/// so tests that use it share the "Profiles" collection and do not run in parallel.
	/// </summary>
	[Collection("Profiles")]
	public class RconProfileTests : StandInTest {
		[Fact]
		public void RunningProfileIsSavedAndLoadedBack() {
			DataSet running = Util.Profile.GetRunningProfile(_cmd);
			// The running server starts with three maps.
			Assert.Equal(3, running.Tables["RunningMaps"].Rows.Count);
			running.Tables["GameInfo"].Rows[0]["ServerName"] = "From Profile";
			// A unique name keeps this profile apart from any other under the shared root.
			string name = "rcontest" + Guid.NewGuid().ToString("N");
			Util.Profile.SaveProfile(name, running);
			try {
				// On success LoadProfile returns an empty string rather than a message.
				Assert.Equal("", Util.Profile.LoadProfile(name, _cmd));
				Assert.Equal("From Profile", _cmd.GetGameInfo().GameInfo[0].ServerName);
			} finally {
				// Deleted in finally so a failed assertion does not leave the file behind.
				Util.Profile.DeleteProfile(name);
			}
		}
	}
}
