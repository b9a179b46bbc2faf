// Stand-in for the 2142cc daemon, the server the client reaches in "BF2CCDaemon" mode
// (Comm.InitRemote: .NET Remoting at tcp://host:port/BF2/<Name>.soap). It keeps admin accounts,
// sessions, the daemon log, auto-admin, in-game-admin and PunkBuster state in memory, and hands
// the game calls to the library's Local adapters over one RCON link to the stand-in game server
// (stubs/BF2Server). "Running" the game server means holding that link open.
//
//   mono Daemon.exe [-port 4712] [-rcon-host 127.0.0.1] [-rcon-port 4711] [-rcon-password admin]
//                   [-profiles Profiles] [-admin admin] [-password admin] [-version 200]
// -profiles is the profile folder (Util.Path.RootPath; log and chat files go to its "logs"
// folder; a maps.xml there lists the maps installed on the game server, else the client's
// Maps.xml shipped beside Daemon.exe does); -admin/-password seed the one account, in group Administrators; -version is the
// daemon's version, the only client version it accepts. It runs until killed.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Runtime.Remoting;
using System.Runtime.Remoting.Channels;
using System.Runtime.Remoting.Channels.Tcp;
using System.Runtime.Serialization.Formatters;
using System.Threading;
using LorlaLio.BF2.Server.RCON;

namespace Daemon {
	static class Program {
		static int Main(string[] args) {
			Dictionary<string, string> a = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase) {
				{"port", "4712"}, {"rcon-host", "127.0.0.1"}, {"rcon-port", "4711"}, {"rcon-password", "admin"},
				{"profiles", "Profiles"}, {"admin", "admin"}, {"password", "admin"}, {"version", "200"},
			};
			for (int i = 0; i + 1 < args.Length; i += 2) {
				if (!args[i].StartsWith("-") || !a.ContainsKey(args[i].Substring(1))) {
					Console.Error.WriteLine("usage: Daemon [-port N] [-rcon-host H] [-rcon-port N] [-rcon-password P] [-profiles folder] [-admin name] [-password P] [-version N]");
					return 2;
				}
				a[args[i].Substring(1)] = args[i + 1];
			}

			LorlaLio.BF2.Server.Util.Path.RootPath = System.IO.Path.GetFullPath(a["profiles"]);
			State.Version = a["version"];
			State.Init(string.Join(" ", args), a["admin"], a["password"],
				a["rcon-host"], int.Parse(a["rcon-port"]), a["rcon-password"]);

			IDictionary props = new Hashtable();
			props["port"] = int.Parse(a["port"]);
			props["bindTo"] = "127.0.0.1";
			props["name"] = "daemon";
			BinaryServerFormatterSinkProvider server = new BinaryServerFormatterSinkProvider();
			server.TypeFilterLevel = TypeFilterLevel.Full;
			ChannelServices.RegisterChannel(new TcpChannel(props, new BinaryClientFormatterSinkProvider(), server), false);

			Connection con = State.Con;
			Publish("Session", new SessionSvc());
			Publish("User", new UserSvc());
			Publish("Log", new LogSvc());
			Publish("Daemon", new DaemonSvc());
			Publish("AutoAdmin", new AutoAdminSvc());
			Publish("IGA", new IGASvc());
			Publish("Punkbuster", new PunkbusterSvc());
			Publish("Process", new ProcessSvc());
			Publish("Game", new GameSvc(con));
			Publish("Map", new MapSvc(con));
			Publish("Player", new PlayerSvc(con));
			Publish("Scoring", new ScoringSvc(con));
			Publish("Server", new ServerSvc(con));
			Publish("VOIP", new VOIPSvc(con));
			Publish("Custom", new CustomSvc(con));
			Publish("Chat", new ChatSvc(con));
			Publish("ReservedSlots", new ReservedSlotsSvc(con));
			Publish("Profile", new ProfileSvc(con));

			Console.WriteLine("Daemon listening on 127.0.0.1:{0}; game server {1}", a["port"],
				State.Running ? "running" : "stopped");
			Thread.Sleep(Timeout.Infinite);
			return 0;
		}

		static void Publish(string name, MarshalByRefObject svc) {
			RemotingServices.Marshal(svc, "BF2/" + name + ".soap");
		}
	}

	/// <summary>
	/// Published objects live as long as the daemon, not for the default lease.
	/// </summary>
	public abstract class Svc : MarshalByRefObject {
		public override object InitializeLifetimeService() {
			return null;
		}
	}
}
