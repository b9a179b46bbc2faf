/*
 * Keeps server profiles as "*.profile" XML files under Util.Path.RootPath and moves them between
 * disk and a running server through a Command object. A profile is one DataSet named "Profile"
 * holding five tables: ServerInfo, GameInfo, ScoreInfo, RunningMaps and VOIPInfo. Each table is
 * copied out of its own typed dataset with constraints cleared and namespace emptied.
 * GenerateDefaultProfile builds a profile from hard-coded defaults overridden by
 * serversettings.con and maplist.con, and SaveProfile writes it. GetProfile reads it back, and
 * LoadProfile reads it, pushes it to the server, and reports which differences need a restart. All
 * by-name operations turn the name into a path through GetProfileFilename.
 */
using System;
using System.IO;
using System.Text;
using System.Data;
using LorlaLio.BF2.Server.Data;
using System.Net.Sockets;
using LorlaLio.BF2.Server.RCON;
using LorlaLio.BF2.Server.Util;
namespace LorlaLio.BF2.Server.Util{
    /// This class handles the loading and saving of Profiles. 
    /// A Profile is a specially set of configuration settings and maps rotations that can be
    /// loaded at any time with the click of a button. A profile is nothing more than an XML
    /// file with the settings for a server. It contains settings like flags, server name, 
    /// ticket limits and more. Profiles can be used from the daemon console or from the 
    /// web applicaiton. Profiles make it easy to change the operation of the server with
    /// just a click of a button. The profile class provides routines for Saving, Loading, Creating,
    /// and Deleting profiles.
    public class Profile{
		/// Get a list of all of the available profiles.
		public static string[] GetList(){
			// Path here is LorlaLio.BF2.Server.Util.Path, which shadows System.IO.Path inside this
			// namespace; that is why the file-name call below is fully qualified.
			string Filter = "*.profile";
			string[] Files = Directory.GetFiles(LorlaLio.BF2.Server.Util.Path.RootPath, Filter);
			for (int i = 0; i < Files.Length; i++) {
				// Reduces each full path to a bare profile name, e.g. RootPath + "Default.profile"
				// becomes "Default", so that entries can be passed straight back to the by-name
				// methods.
				Files[i] = System.IO.Path.GetFileName(Files[i]).Replace(".profile","");
			}
			return Files;
		}

        /// Delete all of the profiles from the disk.
        public static void DeleteAllProfiles() {
			string Filter = "*.profile";
			// Unlike DeleteProfile, this does not spare the default profile: every "*.profile"
			// match in RootPath is removed.
			string[] Files = Directory.GetFiles(LorlaLio.BF2.Server.Util.Path.RootPath, Filter);
			for (int i = 0; i < Files.Length; i++) {
				File.Delete(Files[i]);
			}
        }

		/// This function saves an ADO.NET dataset to a profile on disk.
		/// @params ProfileName, the name of the profile, without the .profile extension.\
        /// @params dsProfile, the dataset containing the profile data to save.
		public static void SaveProfile(string ProfileName, DataSet dsProfile) {
            // Commits pending changes on the caller's dataset as a side effect, so its rows are
            // left marked unchanged after saving.
            dsProfile.AcceptChanges();
            string ProfilePath = GetProfileFilename(ProfileName);
            // An existing profile with the same name is replaced by the new contents.
            if (File.Exists(ProfilePath)) {
                File.Delete(ProfilePath);
            }
            // IgnoreSchema writes data only. GetProfile and LoadProfile therefore read with an
            // inferred schema and copy rows into the typed tables by ItemArray position, so the
            // column order in the file must match the typed tables.
            dsProfile.WriteXml(ProfilePath, XmlWriteMode.IgnoreSchema);
        }

        /// This function saves the current Running profile from the server to disk.
        /// @params ProfileName, the name of the profile, without the .profile extension.
        public static void SaveRunningAsProfile(string ProfileName, Command cmd) {
            // GetRunningProfile wraps any server or merge failure in an ApplicationException,
            // which propagates from here, so nothing is written to disk in that case.
            DataSet dsProfile = GetRunningProfile(cmd);
            SaveProfile(ProfileName, dsProfile);
        }

		/// Delete a profile from disk.
		/// @params ProfileName, the name of the profile to delete.
		public static void DeleteProfile(string ProfileName) {
            // The check ignores case, so "Default" and "DEFAULT" are refused as well.
            if (ProfileName.ToLower() == "default")
                throw new ApplicationException("You cannot delete the default profile");

			string ProfileFile = GetProfileFilename(ProfileName);
			// Deleting a profile that does not exist is a silent no-op.
			if (File.Exists(ProfileFile)) {
				File.Delete(ProfileFile);
			}
		}

		/// This function loads a profile from disk.
		public static string LoadProfile(string ProfileName, Command cmd) {
			string ProfileFile = GetProfileFilename(ProfileName);
			//Load it from Disk. If file doesn't exist, return a message
			if (!File.Exists(ProfileFile))
                return string.Format("Profile {0} does not exist.", ProfileName);


			//Read it into our intermediary dataset...
			DataSet dsProfile = new DataSet("Profile");
			// Unlike GetProfile, which throws, this method reports a missing or unparsable file
			// through its returned string. The caller must therefore tell an error message apart
			// from the empty success result.
			try {
				dsProfile.ReadXml(ProfileFile);
            } catch {
                return string.Format("Could not load profile {0}, XML file is invalid.", ProfileName);
			}

            
            // Fresh typed datasets receive the profile's rows so that each Set call on cmd gets a
            // dataset of the type it takes.
            dsdServerInfo dsServerInfo = new dsdServerInfo();
            dsdGameInfo dsGameInfo = new dsdGameInfo();
            dsdScoreInfo dsScoreInfo = new dsdScoreInfo();
            dsdMapInfo dsMapInfo = new dsdMapInfo();
            dsdVOIP dsVoipInfo = new dsdVOIP();

            dsdServerInfo.ServerInfoRow srvRow = null;
            dsdGameInfo.GameInfoRow gameRow = null;
            // The current server values are captured before anything is pushed, so that the diff
            // below can compare before and after. If the server was never connected, or a query
            // fails, both rows stay null and the diff is skipped.
            if (cmd.WasConnected) {
                try {
                    srvRow = cmd.GetServerInfo().ServerInfo[0];
                    // This runs only if the line above succeeded, so a non-null gameRow later
                    // implies srvRow is also set.
                    gameRow = cmd.GetGameInfo().GameInfo[0];
                } catch {
                }
            }

            // Only the first row of each settings table is used, copied by position. ServerInfo,
            // GameInfo, ScoreInfo and VOIPInfo are not null-checked the way RunningMaps is, so a
            // profile lacking one of them throws instead of returning a message.
            dsServerInfo.ServerInfo.Rows.Add(dsProfile.Tables["ServerInfo"].Rows[0].ItemArray);
            dsGameInfo.GameInfo.Rows.Add(dsProfile.Tables["GameInfo"].Rows[0].ItemArray);
            dsScoreInfo.ScoreInfo.Rows.Add(dsProfile.Tables["ScoreInfo"].Rows[0].ItemArray);
            // A profile with no RunningMaps table results in an empty map list being sent to the
            // server.
            if (dsProfile.Tables["RunningMaps"] != null) {
                foreach (DataRow dr in dsProfile.Tables["RunningMaps"].Rows) {
                    dsMapInfo.RunningMaps.Rows.Add(dr.ItemArray);
                }
            }
            dsVoipInfo.VOIPInfo.Rows.Add(dsProfile.Tables["VOIPInfo"].Rows[0].ItemArray);

            // The settings go to the server in this order: server, game, score, then map list.
            cmd.SetServerInfo(dsServerInfo);
            cmd.SetGameInfo(dsGameInfo);
            cmd.SetScoreInfo(dsScoreInfo);
            cmd.SetMapList(dsMapInfo);

            string tkPunishFix = "";
            dsdGameInfo.GameInfoRow newGame = dsGameInfo.GameInfo[0];
            // TK punishment announcements are sent as a separate raw command, with the profile's
            // value appended, and only when the profile holds a value for it.
            if (!newGame.IsShowTKPunishAnnouncementsNull()) {
                tkPunishFix = "mm setParam mm_tk_punish announcePunishments " + newGame.ShowTKPunishAnnouncements;
                cmd.ExecCommand(tkPunishFix);
            }
            StringBuilder diffChanges = new StringBuilder();
            dsdServerInfo.ServerInfoRow newSrv;
            dsdGameInfo.GameInfoRow oldGame;

            // The diff runs only when the pre-load snapshot was captured. Each field that differs
            // adds one "from X to Y" line, for example "Max players from 32 to 64".
            if (gameRow != null) {
                newSrv = dsServerInfo.ServerInfo[0];

                // These server-level fields are compared between the captured server row and the
                // row that was just pushed.
                if (srvRow.AllowNATNegotiate != newSrv.AllowNATNegotiate)
                    diffChanges.Append(string.Format("NAT negotiation from {0} to {1}\r\n", srvRow.AllowNATNegotiate, newSrv.AllowNATNegotiate));

                if (srvRow.GameIP != newSrv.GameIP)
                    diffChanges.Append(string.Format("Game server IP from {0} to {1}\r\n", srvRow.GameIP, newSrv.GameIP));

                if (srvRow.GamePort != newSrv.GamePort)
                    diffChanges.Append(string.Format("Game server port from {0} to {1}\r\n", srvRow.GamePort, newSrv.GamePort));

                if (srvRow.GamespyPort != newSrv.GamespyPort)
                    diffChanges.Append(string.Format("Gamespy port from {0} to {1}\r\n", srvRow.GamespyPort, newSrv.GamespyPort));

                if (srvRow.IsInternet != newSrv.IsInternet)
                    diffChanges.Append(string.Format("Internet mode from {0} to {1}\r\n", srvRow.IsInternet, newSrv.IsInternet));

                if (srvRow.PunkbusterEnabled != newSrv.PunkbusterEnabled)
                    diffChanges.Append(string.Format("Punkbuster mode from {0} to {1}\r\n", srvRow.PunkbusterEnabled, newSrv.PunkbusterEnabled));

                // Despite its name, oldGame is the profile's incoming GameInfo row, the same row
                // as newGame; gameRow holds the server's earlier values. Each message below
                // therefore reads from the server value to the profile value.
                oldGame = dsGameInfo.GameInfo[0];

                if (gameRow.UseGlobalUnlocks != oldGame.UseGlobalUnlocks)
                    diffChanges.Append(string.Format("Global unlocks from {0} to {1}\r\n", gameRow.UseGlobalUnlocks, oldGame.UseGlobalUnlocks));

                if (gameRow.UseGlobalRank != oldGame.UseGlobalRank)
                    diffChanges.Append(string.Format("Global rank from {0} to {1}\r\n", gameRow.UseGlobalRank, oldGame.UseGlobalRank));

                if (gameRow.MaxPlayers != oldGame.MaxPlayers)
                    diffChanges.Append(string.Format("Max players from {0} to {1}\r\n", gameRow.MaxPlayers, oldGame.MaxPlayers));

                // The quotes make an empty password show up as "" in the message.
                if (gameRow.ServerPassword != oldGame.ServerPassword)
                    diffChanges.Append(string.Format("Server password from \"{0}\" to \"{1}\"\r\n", gameRow.ServerPassword, oldGame.ServerPassword));

                if (gameRow.Ranked != oldGame.Ranked)
                    diffChanges.Append(string.Format("Ranked settings from {0} to {1}\r\n", gameRow.Ranked, oldGame.Ranked));

                if (gameRow.ReservedSlots != oldGame.ReservedSlots)
                    diffChanges.Append(string.Format("Reserved Slots from {0} to {1}\r\n", gameRow.ReservedSlots, oldGame.ReservedSlots));

                // InfantryOnly is compared only when the profile actually holds a value for it.
                if (!oldGame.IsInfantryOnlyNull() && gameRow.InfantryOnly != oldGame.InfantryOnly)
                    diffChanges.Append(string.Format("No Vehicles from {0} to {1}", gameRow.InfantryOnly, oldGame.InfantryOnly));
            }

				// An empty string means the profile loaded and either nothing restart-relevant
				// changed or no snapshot was available to compare against.
				if (diffChanges.Length > 0)
                return "The following changes require a server restart\r\n\r\n" + diffChanges.ToString();
            else
                return "";
		}


        
        /// <summary>
        /// The folder is joined by plain concatenation, so it must end with a separator. For
        /// example, "C:\\bf2\\settings\\" yields "C:\\bf2\\settings\\serversettings.con".
        /// </summary>
        public static DataSet GenerateDefaultProfile(string SettingsFolder) {
            return GenerateDefaultProfile(
                string.Format("{0}serversettings.con", SettingsFolder), 
                string.Format("{0}maplist.con", SettingsFolder)
                );
        }

        /// Generates an ADO.NET dataset from two configuration files provided.
        public static DataSet GenerateDefaultProfile(string ServerSettingsFile, string MapListFile) {
            //Create an "empty" In Memory profile.

            dsdServerInfo dsServerInfo = new dsdServerInfo();
            // Each typed dataset gets exactly one row of hard-coded defaults, which the settings
            // file can then overwrite field by field.
            dsdGameInfo dsGameInfo = new dsdGameInfo();
            dsdScoreInfo dsScoreInfo = new dsdScoreInfo();
            dsdMapInfo dsMapInfo = new dsdMapInfo();
            dsdVOIP dsVoipInfo = new dsdVOIP();
            // The arguments are positional and follow the typed table's column order, so changing
            // the column order there changes what each value here sets.
            dsServerInfo.ServerInfo.AddServerInfoRow(
                1,"0.0.0.0", 16567, 29900, "0.0.0.0", 6711, 
                true, false, true, Password.GenerateRandomPassword()
                );


            // The game defaults are positional like the server row. The values read from
            // serversettings.con below overwrite only the columns that the switch maps.
            dsGameInfo.GameInfo.AddGameInfoRow(
                1, "Yet Another BF2CC Hosted Server", "", true, true,
                true, true, 0, 32, 2, 15, 15, 10, 10, 100, 3, 
                0, 0, 100, 100, 100, 
                100, true, 7, false, 
                true, 90, 10, 15, false, 
                100, false, "", "", "", "modmanager", 
                "http://www.gameadmin.example", "http://www.gameadmin.example/images/logo.jpg", 
                "Welcome to yet another BF2CC managed server.|This is a public server, please show respect.",
                "0",
				15,
				"",
                15,
				true,
				true,
				6,
				6,
				30,
				1,
				true,
				0,
				"bf2142",
				0,
				2,
				"", 16, 50, 50, false, false
            );
            // The score and VOIP rows come only from these positional defaults, except for the
            // VOIP fields that the sv.voip* keys below overwrite.
            dsScoreInfo.ScoreInfo.AddScoreInfoRow(1, 0, 2, 1, 1, -4, 1, 2, 1, 2, 1, 5, 2, 4, 5, 1, -1, -2, 100, 100, 100, 50, 25);
            dsVoipInfo.VOIPInfo.AddVOIPInfoRow(1, false, "", 55125, 55123, 55124, "", 3, true );
            //Load the INI config files
            dsdGameInfo.GameInfoRow gir = dsGameInfo.GameInfo[0];
            dsdServerInfo.ServerInfoRow sir = dsServerInfo.ServerInfo[0];
            dsdVOIP.VOIPInfoRow vpir = dsVoipInfo.VOIPInfo[0];
            dsdMapInfo.RunningMapsDataTable runningMaps = dsMapInfo.RunningMaps;

            // A null path also ends up skipped: new StreamReader(null) throws, the empty catch
            // leaves srr null, and the block below is bypassed.
            if (ServerSettingsFile != "") {
                StreamReader srr = null;
                try {
                    // If the file cannot be opened, the failure is swallowed and the hard-coded
                    // defaults stand.
                    srr = new StreamReader(ServerSettingsFile);
                } catch {
                }

                if (srr != null) {
                    string Data;
                    Data = srr.ReadLine();
                    // The next line is read in the finally block, so a line that throws while
                    // parsing is skipped instead of ending the loop.
                    while (Data != null) {
                        try {
                            //Find the space between the id and the value
                            int i = Data.IndexOf(" ");
                            string ID, Value;
                            // The key ends at the first space. For example, sv.serverName "My
                            // Server" gives the ID sv.serverName and the value My Server, because
                            // quotes and spaces are trimmed from both ends. A line with no space
                            // becomes an ID with an empty value.
                            if ( i < 0 ) {
                                ID = Data;
                                Value = "";
                            } else {
                                ID = Data.Substring(0, i);
                                Value = Data.Substring(i + 1).Trim(new char[] { '"', ' '});
                            }
							// Keys are matched case-insensitively, and any unrecognised key falls
							// through to the default case and is ignored.
							switch( ID.ToLower() ) {
								case "sv.servername":
									gir.ServerName = Value;
									break;
								case "sv.password":
									gir.ServerPassword = Value;
									break;
								case "sv.internet":
									// Flags become true only for the exact value "1"; "true",
									// "yes" or "0" all give false.
									sir.IsInternet = Value == "1";
									break;
								case "sv.bandwidthchoke":
									gir.BandwidthChoke = Value;
									break;
								case "sv.serverip":
									// A single setting fills both the game IP and the RCON IP.
									sir.GameIP = Value;
									sir.RCONIP = Value;
									break;
								case "sv.serverport":
									// A non-numeric value makes Convert.ToInt32 throw. The empty
									// catch then skips that line and the field keeps its earlier
									// value.
									sir.GamePort = Convert.ToInt32(Value);
									break;
								case "sv.welcomemessage":
									gir.WelcomeMessage = Value;
									break;
								case "sv.punkbuster":
									sir.PunkbusterEnabled = Value == "1";
									break;
								case "sv.allowfreecam":
									gir.AllowFreeCam = Value == "1";
									break;
								case "sv.allowexternalviews":
									gir.AllowExternalViews = Value == "1";
									break;
								case "sv.allownosecam":
									gir.AllowNoseCam = Value == "1";
									break;
								case "sv.hitindicator":
									gir.ShowHitIndicator = Value == "1";
									break;
								case "sv.maxplayers":
									gir.MaxPlayers = Convert.ToInt32(Value);
									break;
								case "sv.numplayersneededtostart":
									gir.PlayersToStart = Convert.ToInt32(Value);
									break;
								case "sv.notenoughplayersrestartdelay":
									gir.NotEnoughPlayersRestartDelay = Convert.ToInt32(Value);
									break;
								case "sv.startdelay":
									gir.StartDelay = Convert.ToInt32(Value);
									break;
								case "sv.enddelay":
									gir.EndDelay = Convert.ToInt32(Value);
									break;
								case "sv.spawntime":
									gir.SpawnTime = Convert.ToInt32(Value);
									break;
								case "sv.mandowntime":
									gir.ManDownTime = Convert.ToInt32(Value);
									break;
								case "sv.endofrounddelay":
									gir.EndOfRoundDelay = Convert.ToInt32(Value);
									break;
								case "sv.ticketratio":
									gir.TicketRatio = Convert.ToInt32(Value);
									break;
								case "sv.roundspermap":
									gir.RoundsPerMap = Convert.ToInt32(Value);
									break;
								case "sv.timelimit":
									// The file gives seconds and the profile stores whole minutes:
									// "1800" becomes 30, and the integer division truncates "90"
									// to 1.
									gir.TimeLimit = Convert.ToInt32(Convert.ToInt32(Value)/60);
									break;
								case "sv.scorelimit":
									gir.ScoreLimit = Convert.ToInt32(Value);
									break;
								case "sv.soldierfriendlyfire":
									gir.SoldierFF = Convert.ToInt32(Value);
									break;
								case "sv.vehiclefriendlyfire":
									gir.VehicleFF = Convert.ToInt32(Value);
									break;
								case "sv.soldiersplashfriendlyfire":
									gir.SoldierFFSplash = Convert.ToInt32(Value);
									break;
								case "sv.vehiclesplashfriendlyfire":
									gir.VehicleFFSplash = Convert.ToInt32(Value);
									break;
								case "sv.tkpunishenabled":
									gir.TKPunishEnabled = Value == "1";
									break;
								case "sv.tknumpunishtokick":
									gir.TKsToKick = Convert.ToInt32(Value);
									break;
								case "sv.tkpunishbydefault":
									gir.TKPunishByDefault = Value == "1";
									break;
								case "sv.votingenabled":
									gir.VotingEnabled = Value == "1";
									break;
								case "sv.votetime":
									gir.VoteTime = Convert.ToInt32(Value);
									break;
								case "sv.minplayersforvoting":
									gir.MinPlayersVote = Convert.ToInt32(Value);
									break;
								case "sv.gamespyport":
									sir.GamespyPort = Convert.ToInt32(Value);
									break;
								case "sv.allownatnegotiation":
									sir.AllowNATNegotiate = Value == "1";
									break;
								case "sv.autorecord":
									gir.AutoRecordDemo = Value == "1";
									break;
								case "sv.demoindexurl":
									gir.DemoIndexURL = Value;
									break;
								case "sv.demodownloadurl":
									gir.DemoDownloadURL = Value;
									break;
								case "sv.autodemohook":
									gir.AutoDemoHook = Value;
									break;
								case "sv.demoquality":
									gir.DemoQuality = Convert.ToInt32(Value);
									break;
								case "sv.timebeforerestartmap":
									gir.RestartMapDelay = Convert.ToInt32(Value);
									break;
								case "sv.autobalanceteam":
									gir.AutoBalanceEnabled = Value == "1";
									break;
								case "sv.teamratiopercent":
									gir.TeamRatioPercent = Convert.ToInt32(Value);
									break;
								case "sv.friendlyfirewithmines":
									gir.MinesFF = Convert.ToInt32(Value);
									break;
								case "sv.voipenabled":
									vpir.IsEnabled = Value == "1";
									break;
								case "sv.voipquality":
									vpir.Quality = Convert.ToInt32(Value);
									break;
								case "sv.voipserverremote":
									vpir.IsRemote = Value == "1";
									break;
								case "sv.voipserverremoteip":
									vpir.ServerRemoteIP = Value;
									break;
								case "sv.voipserverport":
									vpir.ServerPort = Convert.ToInt32(Value);
									break;
								case "sv.voipbfclientport":
									vpir.BFClientPort = Convert.ToInt32(Value);
									break;
								case "sv.voipbfserverport":
									vpir.BFServerPort = Convert.ToInt32(Value);
									break;
								case "sv.voipsharedpassword":
									vpir.SharedPassword = Value;
									break;
								case "sv.useglobalrank":
									gir.UseGlobalRank = Value == "1";
									break;
								case "sv.useglobalunlocks":
									gir.UseGlobalUnlocks = Value == "1";
									break;
								case "sv.sponsortext":
									gir.SponsorText = Value;
									break;
								case "sv.sponsorlogourl":
									gir.SponsorLogoURL = Value;
									break;
								case "sv.communitylogourl":
									gir.CommunityLogoURL = Value;
									break;
								case "sv.radiospaminterval":
									gir.RadioSpamInterval = Convert.ToInt32(Value);
									break;
								case "sv.radiomaxspamflagcount":
									gir.RadioMaxSpamFlagCount = Convert.ToInt32(Value);
									break;
								case "sv.radioblockeddurationtime":
									gir.RadioBlockedDurationTime = Convert.ToInt32(Value);
									break;
								default:
									break;
							}

                        } catch {
                        } finally {
							// The reader advances here whether or not the line parsed.
							Data = srr.ReadLine();
						}

                    }
                }
            }

            // The same null and unreadable-file handling as for the settings file applies here.
            if (MapListFile != "") {
                StreamReader srr = null;
                try {
                    srr = new StreamReader(MapListFile);
                } catch {
                }

                if (srr != null) {
                    string Data;
                    int rowid = 0;
                    while ((Data = srr.ReadLine()) != null) {
                        try {
                            // The line is split on single spaces after trailing whitespace is
                            // trimmed. For example, mapList.append gulf_of_oman gpm_cq 32 gives
                            // the map as Parts[1], the mode as Parts[2] and the size as Parts[3].
                            // The first word is not checked, and double spaces create empty parts
                            // that shift these positions.
                            string[] Parts = Data.TrimEnd().Split(' ');
                            if (Parts.Length >= 3) {
                                // With no size given, one is chosen from the MaxPlayers value
                                // already parsed from the settings file. For example, 20 players
                                // gives 32, 16 or fewer gives 16, and more than 32 gives 64.
                                if (Parts.Length < 4) {
                                    int numPlayers;
                                    if (gir.MaxPlayers <= 16)
                                        numPlayers = 16;
                                    else if (gir.MaxPlayers <= 32)
                                        numPlayers = 32;
                                    else
                                        numPlayers = 64;

                                    runningMaps.AddRunningMapsRow(rowid, rowid, Parts[1], Parts[2], numPlayers);

                                } else
                                    runningMaps.AddRunningMapsRow(rowid, rowid, Parts[1], Parts[2], Convert.ToInt32(Parts[3]));
                                // Numbered from 0, in file order, as the client's map list is.
                                rowid++;
                            }
                        } catch {

                        }
                    }
                }
            }

            // This also applies when the map list file was empty, unreadable or skipped. The
            // fallback row uses 1 for both of its ids.
            if (Convert.ToInt32(dsMapInfo.RunningMaps.Count) < 1 ) {
                // This is to prevent your having to manually add a map rotation to the default profile
                dsMapInfo.RunningMaps.AddRunningMapsRow(1, 1, "gulf_of_oman", "gpm_cq", 32);
            }
            // The tables are added in the order ServerInfo, GameInfo, ScoreInfo, RunningMaps,
            // VOIPInfo. The readers look tables up by name, so this order does not need to match
            // theirs.
            DataSet dsProfile = new DataSet("Profile");
            dsServerInfo.AcceptChanges();
            dsServerInfo.ServerInfo.Constraints.Clear();
            dsServerInfo.Namespace = "";

            // Copy is used because a DataTable can belong to only one DataSet. Before copying,
            // each table's changes are accepted, its constraints are cleared and its dataset
            // namespace is emptied, so the combined profile carries no keys and writes unqualified
            // XML elements.
            dsProfile.Tables.Add(dsServerInfo.ServerInfo.Copy());
            dsGameInfo.AcceptChanges();
            dsGameInfo.GameInfo.Constraints.Clear();
            dsGameInfo.Namespace = "";
            dsProfile.Tables.Add(dsGameInfo.GameInfo.Copy());
            dsScoreInfo.AcceptChanges();
            dsScoreInfo.ScoreInfo.Constraints.Clear();
            dsScoreInfo.Namespace = "";
            dsProfile.Tables.Add(dsScoreInfo.ScoreInfo.Copy());
            dsMapInfo.AcceptChanges();
            dsMapInfo.RunningMaps.Constraints.Clear();
            dsMapInfo.Namespace = "";
            dsProfile.Tables.Add(dsMapInfo.RunningMaps.Copy());
            dsVoipInfo.AcceptChanges();
            dsVoipInfo.VOIPInfo.Constraints.Clear();
            dsVoipInfo.Namespace = "";
            dsProfile.Tables.Add(dsVoipInfo.VOIPInfo.Copy());
            // The returned dataset starts with no pending changes.
            dsProfile.AcceptChanges();
            return dsProfile;
        }


		/// Get a profile as an ADO.NET dataset.
		/// @params ProfileName The name of the profile, without the .profile extension to retrieve.
		/// @returns An ADO.NET dataset containing the profile; throws an ApplicationException if the profile is not found or invalid.
		public static DataSet GetProfile(string ProfileName) {
			string ProfilePath = GetProfileFilename(ProfileName);
			// Load it from Disk. If file doesn't exist, throw
			if (!File.Exists(ProfilePath)) {
                // This exception is raised outside the try block below, so a missing file is
                // reported with its own message rather than wrapped in the fatal-error message.
                throw new ApplicationException(string.Format("Profile file {0} not found.", ProfilePath));
			}
            

			// Read it into our intermediary dataset...
			try {
				DataSet dsProfile = new DataSet("Profile");
				dsProfile.ReadXml(ProfilePath);

				// Now, build a new dataset containing both tables...
				dsdGameInfo dsGameInfo = new dsdGameInfo();
				// Constraints are cleared before the row is added, so the typed table's keys do
				// not apply to the copied row.
				dsGameInfo.GameInfo.Constraints.Clear();

				dsGameInfo.Namespace = "";
				// Only the first GameInfo row is taken, and it is copied by position.
				dsGameInfo.GameInfo.Rows.Add(dsProfile.Tables["GameInfo"].Rows[0].ItemArray);

				dsdServerInfo dsServerInfo = new dsdServerInfo();
				dsServerInfo.ServerInfo.Constraints.Clear();
				dsServerInfo.Namespace = "";
				dsServerInfo.ServerInfo.Rows.Add(dsProfile.Tables["ServerInfo"].Rows[0].ItemArray);

				dsdScoreInfo dsScoreInfo = new dsdScoreInfo();
				dsScoreInfo.ScoreInfo.Constraints.Clear();
				dsScoreInfo.Namespace = "";
				dsScoreInfo.ScoreInfo.Rows.Add(dsProfile.Tables["ScoreInfo"].Rows[0].ItemArray);

				dsdVOIP dsVoipInfo = new dsdVOIP();
				dsVoipInfo.VOIPInfo.Constraints.Clear();
				dsVoipInfo.Namespace = "";
				dsVoipInfo.VOIPInfo.Rows.Add(dsProfile.Tables["VOIPInfo"].Rows[0].ItemArray);

				dsdMapInfo dsMapInfo = new dsdMapInfo();
				dsMapInfo.RunningMaps.Constraints.Clear();
				dsMapInfo.Namespace = "";
                // RunningMaps is optional here too; without it the profile comes back with an
                // empty map table.
                if (dsProfile.Tables["RunningMaps"] != null) {
                    foreach (DataRow row in dsProfile.Tables["RunningMaps"].Rows) {
                        dsMapInfo.RunningMaps.Rows.Add(row.ItemArray);
                    }
                }
                
				// Now create the dataset with this combined data...
				DataSet dsMergedProfile = new DataSet("Profile");
				dsMergedProfile.Tables.Add(dsGameInfo.GameInfo.Copy());
				dsMergedProfile.Tables.Add(dsServerInfo.ServerInfo.Copy());
				dsMergedProfile.Tables.Add(dsScoreInfo.ScoreInfo.Copy());
				dsMergedProfile.Tables.Add(dsVoipInfo.VOIPInfo.Copy());
				dsMergedProfile.Tables.Add(dsMapInfo.RunningMaps.Copy());
				// A profile whose GameInfo row has no Ranked value is loaded as ranked.
				if (dsMergedProfile.Tables["GameInfo"].Rows[0]["Ranked"] == DBNull.Value) {
					dsMergedProfile.Tables["GameInfo"].Rows[0]["Ranked"] = true;
				}
				// Accepting changes here keeps the Ranked fill-in from appearing as a pending
				// modification on the returned dataset.
				dsMergedProfile.AcceptChanges();
				return dsMergedProfile;
			} catch (Exception e) {
                //No need to return null - as the client app expecting something and crashes, it is better to
                //throw an exception - and let the user know they've got a bad profile
                throw new ApplicationException("FATAL ERROR Trying to Read the Profile: " + ProfilePath + " You should DELETE ALL *.profile files in the Daemon folder and restart the daemon.", e);
			}
		}
        
        /// This function generates an ADO.NET from the Running configuration on the BF2 server.
        public static DataSet GetRunningProfile(Command cmd) {
            // The server is queried five times. Any failure in a query or in the merge is rethrown
            // as an ApplicationException that keeps the cause as its inner exception.
            try {
                dsdServerInfo dsServerInfo = cmd.GetServerInfo();
                dsdGameInfo dsGameInfo = cmd.GetGameInfo();
                dsdScoreInfo dsScoreInfo = cmd.GetScoreInfo();
                dsdMapInfo dsMapInfo = cmd.GetMapList();
                dsdVOIP dsVoipInfo = cmd.GetVOIPInfo();

                // Constraints and namespaces are cleared on the datasets that cmd returned, before
                // copying, to match the layout GenerateDefaultProfile produces. Pending changes
                // are not accepted here; SaveProfile does that before writing.
                dsServerInfo.ServerInfo.Constraints.Clear();
                dsServerInfo.Namespace = "";

                dsGameInfo.GameInfo.Constraints.Clear();
                dsGameInfo.Namespace = "";

                dsScoreInfo.ScoreInfo.Constraints.Clear();
                dsScoreInfo.Namespace = "";


                dsMapInfo.RunningMaps.Constraints.Clear();
                dsMapInfo.Namespace = "";
                dsVoipInfo.VOIPInfo.Constraints.Clear();
                dsVoipInfo.Namespace = "";

                // Now merge all the tables into a single dataset
                DataSet dsMergedProfile = new DataSet("Profile");
                dsMergedProfile.Tables.Add(dsServerInfo.ServerInfo.Copy());
                dsMergedProfile.Tables.Add(dsGameInfo.GameInfo.Copy());
                dsMergedProfile.Tables.Add(dsScoreInfo.ScoreInfo.Copy());
                dsMergedProfile.Tables.Add(dsMapInfo.RunningMaps.Copy());
                dsMergedProfile.Tables.Add(dsVoipInfo.VOIPInfo.Copy());
                return dsMergedProfile;
            } catch (Exception e) {
                throw new ApplicationException("Error communicating with the BF2 server or error merging profile data.", e);
            }
        }
        
        /// Get the filename for a profile.
        public static string GetProfileFilename(string ProfileName) {
            // Directory, alternate directory and volume separator characters are removed, so the
            // name adds no directory parts. For example, on Windows "..\\x" becomes "..x" and
            // "C:foo" becomes "Cfoo".
            string Name = ProfileName
                .Replace(Convert.ToString(System.IO.Path.DirectorySeparatorChar), "")
                .Replace(Convert.ToString(System.IO.Path.AltDirectorySeparatorChar), "")
                .Replace(Convert.ToString(System.IO.Path.VolumeSeparatorChar), "");
            // RootPath is joined by plain concatenation rather than Path.Combine, and ".profile"
            // is always appended.
            return LorlaLio.BF2.Server.Util.Path.RootPath + Name + ".profile";
        }
    }
}
