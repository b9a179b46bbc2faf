/*
 * Manages named profiles exchanged as DataSets: save, delete, load, list, and save the running
 * one; save and load calls carry a LoadOnStart flag tied to the startup profile.
 */
using System.Data;

namespace LorlaLio.BF2.Server {
	public interface IProfile {
		void SaveProfile(string Token, string ProfileName, DataSet dsProfile, bool LoadOnStart);
		void DeleteProfile(string Token, string ProfileName);
		string GetStartupProfileName(string Token);
		DataSet GetRunningProfile(string Token);
		DataSet GetProfile(string Token, string ProfileName);
		void SaveRunningAsProfile(string Token, string ProfileName, bool LoadOnStart);
		string LoadProfile(string Token, string ProfileName, bool LoadOnStart);
		void LoadStartupProfile(string Token);
		string[] GetList(string Token);
	}

}
