/*
 * Declares operations on the server's map list and map changes, each taking a Token first; maps
 * are addressed by integer index, except ChangeMapByName, which takes name, GPM and MaxPlayers as
 * strings.
 */
namespace LorlaLio.BF2.Server {
	using LorlaLio.BF2.Server.Data;

	public interface IMap {
		dsdMapInfo GetMapList(string Token);
		void SetNextMap(string Token, int MapIndex);
		int GetNextMap(string Token);
		int GetCurrentMap(string Token);
		void RunNextLevel(string Token);
		void RestartMap(string Token);
		void AppendMap(string Token, string MapName, string GameMode, int MaxPlayers);
        void ClearMaplist(string Token);
        void SaveMaplist(string Token);
		void LoadMaplist(string Token);
		void RemoveMap(string Token, int MapIndex);
		void ChangeMap(string Token, int MapIndex);
        void ChangeMapByName(string Token, string MapName, string GPM, string MaxPlayers);
	}

}
