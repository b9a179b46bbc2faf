// Stand-in for the Battlefield 2142 dedicated server's remote console: command line entry.
// BF2Server.exe [-port 4711] [-password admin] [-trusted] [-player "name,team,score,ping,keyhash,ip"]... [-players file]
// Without -player/-players it loads players.txt beside the program, if there is one.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace BF2Server {
	/// <summary>
	/// An unknown option prints the usage and returns 2. Otherwise the server runs until its
	/// Stopped handle is set, and is then disposed before 0 is returned.
	/// </summary>
	static class Program {
		static int Main(string[] args) {
			int port = 4711;
			string password = "admin";
			bool trusted = false;
			List<string> players = new List<string>();
			bool playersGiven = false;
			for (int i = 0; i < args.Length; i++) {
				switch (args[i].ToLower()) {
					case "-port": port = int.Parse(args[++i]); break;
					case "-password": password = args[++i]; break;
					case "-trusted": trusted = true; break;
					case "-player": players.Add(args[++i]); playersGiven = true; break;
					case "-players": players.AddRange(ReadPlayers(args[++i])); playersGiven = true; break;
					default:
						Console.Error.WriteLine("usage: BF2Server [-port N] [-password P] [-trusted] [-player \"name,team,score,ping,keyhash,ip\"]... [-players file]");
						return 2;
				}
			}
			string defaultFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "players.txt");
			if (!playersGiven && File.Exists(defaultFile))
				players.AddRange(ReadPlayers(defaultFile));

			using (StandInServer server = new StandInServer(port, password, trusted, players)) {
				server.Start();
				Console.WriteLine("BF2142 stand-in remote console on 127.0.0.1:{0} ({1} players{2}); stops on \"exec quit\" or Ctrl+C.",
					server.Port, players.Count, trusted ? ", trusted R-Con" : "");
				server.Stopped.WaitOne();
			}
			return 0;
		}

		static IEnumerable<string> ReadPlayers(string file) {
			return File.ReadAllLines(file).Select(l => l.Trim()).Where(l => l.Length > 0 && !l.StartsWith("#"));
		}
	}
}
