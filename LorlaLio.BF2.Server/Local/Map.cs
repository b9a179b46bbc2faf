using LorlaLio.BF2.Server.Data;
using LorlaLio.BF2.Server.RCON;

namespace LorlaLio.BF2.Server.Local
{
	/// <summary>
	/// Map list calls straight through to the console; Token is unused. Map indexes are 0-based
	/// positions in the running map list, the same as the Order of GetMapList's rows.
	/// </summary>
	public class Map: IMap
	{
		private Command _cmd;

		public Map(Connection con)
		{
			_cmd = new Command(con);
		}

		public dsdMapInfo GetMapList(string Token)
		{
			return _cmd.GetMapList();
		}

		public void SetNextMap(string Token, int MapIndex)
		{
			_cmd.SetNextMap(MapIndex);
		}

		public int GetNextMap(string Token)
		{
			return _cmd.GetNextMap();
		}

		/// <summary>
		/// Negative when the running map is not in the list.
		/// </summary>
		public int GetCurrentMap(string Token)
		{
			return _cmd.GetCurrentMap();
		}

		public void RunNextLevel(string Token)
		{
			_cmd.RunNextLevel();
		}

		public void RestartMap(string Token)
		{
			_cmd.RestartMap();
		}

		public void AppendMap(string Token, string MapName, string GameMode, int MaxPlayers)
		{
			_cmd.AppendMap(MapName, GameMode, MaxPlayers);
		}

		public void ClearMaplist(string Token)
		{
			_cmd.ClearMaplist();
		}

		public void SaveMaplist(string Token)
		{
			_cmd.SaveMaplist();
		}

		public void LoadMaplist(string Token)
		{
			_cmd.LoadMaplist();
		}

		public void RemoveMap(string Token, int MapIndex)
		{
			_cmd.RemoveMap(MapIndex);
		}

		public void ChangeMap(string Token, int MapIndex)
		{
			_cmd.ChangeMap(MapIndex);
		}

		/// <summary>
		/// MapName may be the name the client shows ("Gulf Of Oman"); it is sent as the file name.
		/// </summary>
		public void ChangeMapByName(string Token, string MapName, string GPM, string MaxPlayers)
		{
			_cmd.ChangeMapByName(MapName, GPM, MaxPlayers);
		}
	}
}
