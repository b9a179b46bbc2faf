/*
 * Passes player and ban calls to a Command that shares the given Connection. Kicks, kills,
 * switches and flings go by player ID, the PunkBuster kick by slot; bans go to the server scripts,
 * and the XML calls read or replace the whole ban list as a DataSet.
 */
using System.Data;
using LorlaLio.BF2.Server.Data;
using LorlaLio.BF2.Server.RCON;

namespace LorlaLio.BF2.Server.Local
{
	/// <summary>
	/// Player and ban calls straight through to the console; Token is unused. The ban list the
	/// XML calls read and write is the server's own.
	/// </summary>
	public class Player: IPlayer
	{
		private Command _cmd;

		public Player(Connection con)
		{
			_cmd = new Command(con);
		}

		public dsdPlayerList GetPlayerList(string Token)
		{
			return _cmd.GetPlayerList();
		}

		public void KickPlayerByID(string Token, int PlayerID)
		{
			_cmd.KickPlayer(PlayerID);
		}

		/// <summary>
		/// PlayerName is not sent: PBID (player ID + 1) names the slot.
		/// </summary>
		public void PBKickPlayer(string Token, string PlayerName, int Minutes, string Reason, string PrivateReason, int PBID)
		{
			_cmd.PBKickPlayer(PBID, Minutes, Reason, PrivateReason);
		}

		public void KickPlayerByName(string Token, string PlayerName)
		{
			// Costs a player-list request before the kick; the name must match exactly, case
			// included.
			_cmd.KickPlayerByName(PlayerName);
		}

		public void BanPlayerByID(string Token, int PlayerID, string BanTime, string Reason)
		{
			// Same script ban as BanPlayerByKey but with method "Address", so the IP is banned
			// instead of the key hash; BanTime stays text, "perm" or seconds.
			_cmd.BanPlayer(PlayerID, "Address", BanTime, Reason);
		}

		public void BanPlayerByKey(string Token, int PlayerID, string BanTime, string Reason)
		{
			_cmd.BanPlayer(PlayerID, "Key", BanTime, Reason);
		}

		public string UnBanPlayer(string Token, string CDKeyHash)
		{
			return _cmd.UnBan(CDKeyHash);
		}

		public string[] GetBannedKeys(string Token)
		{
			return _cmd.GetBannedKeys();
		}

		public string[] GetBannedAddresses(string Token)
		{
			return _cmd.GetBannedAddresses();
		}

		public void ClearBanList(string Token)
		{
			_cmd.ClearBanList();
		}

		public void SwitchPlayer(string Token, int PlayerID)
		{
			_cmd.SwitchPlayer(PlayerID);
		}

		public void KillPlayer(string Token, int PlayerID)
		{
			_cmd.KillPlayer(PlayerID);
		}

		public void FlingPlayer(string Token, int PlayerID, int Height)
		{
			_cmd.FlingPlayer(PlayerID, Height);
		}

		public string GetBanHistory(string Token)
		{
			return _cmd.GetBanHistory();
		}

		public void SaveBanListXMLFile(string Token, DataSet ds)
		{
			// Clears the server's ban list first, then adds each row of the first table, so an
			// empty or table-less DataSet leaves no bans.
			_cmd.SaveBanList(ds);
		}

		public DataSet GetBanListXMLFile(string Token)
		{
			return _cmd.GetBanList();
		}

		public bool MMAddBan(string Token, string Hash, string Name, string IP, string byAdmin, string Reason, string ProfileID, string Period, string BanMethod)
		{
			// False whenever the script does not reply "1", such as when that key or address is
			// already banned.
			return _cmd.AddBan(Hash, Name, IP, byAdmin, Reason, ProfileID, Period, BanMethod);
		}

		public bool MMEditBan(string Token, string OrigHash, string newHash, string Name, string IP, string byAdmin, string Reason, string ProfileID, string Period, string BanMethod)
		{
			return _cmd.EditBan(OrigHash, newHash, Name, IP, byAdmin, Reason, ProfileID, Period, BanMethod);
		}
	}
}
