/*
 * Implements IProfile for one RCON connection by passing profile names to the static Util.Profile
 * helpers. Calls that read or apply the running server settings also hand over this instance's
 * Command, while fetching, saving, deleting and listing stored profiles need only the name. The
 * Token arguments are never read.
 */
using System;
using System.Data;
using LorlaLio.BF2.Server.RCON;
using LorlaLio.BF2.Server.Util;

namespace LorlaLio.BF2.Server.Local
{
	public class Profile: IProfile
	{
		/// <summary>
		/// Built once per instance and passed only to the helpers that touch the live server.
		/// </summary>
		private Command _cmd;

		public Profile(Connection con)
		{
			_cmd = new Command(con);
		}

		public DataSet GetProfile(string Token, string ProfileName)
		{
			return LorlaLio.BF2.Server.Util.Profile.GetProfile(ProfileName);
		}

		public string GetStartupProfileName(string Token)
		{
			// Always reports the name default, whatever the token.
			return "default";
		}

		public void SaveProfile(string Token, string ProfileName, DataSet dsProfile, bool LoadOnStart)
		{
			// LoadOnStart is not passed on, so this call cannot mark a profile for startup.
			LorlaLio.BF2.Server.Util.Profile.SaveProfile(ProfileName, dsProfile);
		}

		public void DeleteProfile(string Token, string ProfileName)
		{
			LorlaLio.BF2.Server.Util.Profile.DeleteProfile(ProfileName);
		}

		public void SaveRunningAsProfile(string Token, string ProfileName, bool LoadOnStart)
		{
			LorlaLio.BF2.Server.Util.Profile.SaveRunningAsProfile(ProfileName, _cmd);
		}

		public string LoadProfile(string Token, string ProfileName, bool LoadOnStart)
		{
			return LorlaLio.BF2.Server.Util.Profile.LoadProfile(ProfileName, _cmd);
		}

		public void LoadStartupProfile(string Token)
		{
			// Every call throws, so callers using a local server must handle ApplicationException
			// here even though a startup name is reported above.
			throw new ApplicationException("Local class does not contain a startup profile.");
		}

		public string[] GetList(string Token)
		{
			return LorlaLio.BF2.Server.Util.Profile.GetList();
		}

		public DataSet GetRunningProfile(string Token)
		{
			return LorlaLio.BF2.Server.Util.Profile.GetRunningProfile(_cmd);
		}
	}
}
