/*
 * Declares player administration (listing, kicking, banning, switching, killing and flinging
 * players) plus ban-list queries and edits, each taking a Token as its first argument.
 */
using System.Data;

namespace LorlaLio.BF2.Server {
    using LorlaLio.BF2.Server.Data;
	
	public interface IPlayer {
		dsdPlayerList GetPlayerList(string Token);
		void KickPlayerByID(string Token, int PlayerID);
        void PBKickPlayer(string Token, string PlayerName, int Minutes, string Reason, string PrivateReason, int PBID);
        void KickPlayerByName(string Token, string PlayerName);
		/// <summary>
		/// BanPlayerByID and BanPlayerByKey share one signature, both taking the player's integer
		/// ID; BanTime is passed as a string.
		/// </summary>
		void BanPlayerByID(string Token, int PlayerID, string BanTime, string Reason);
		void BanPlayerByKey(string Token, int PlayerID, string BanTime, string Reason);

        /// <summary>
        /// Unbanning addresses the ban by CDKeyHash rather than by player ID, and returns a string.
        /// </summary>
        string UnBanPlayer(string Token, string CDKeyHash);
		string[] GetBannedKeys(string Token);
		string[] GetBannedAddresses(string Token);
		void ClearBanList(string Token);
		void SwitchPlayer(string Token, int PlayerID);
		void KillPlayer(string Token, int PlayerID);
		void FlingPlayer(string Token, int PlayerID, int Height);
        string GetBanHistory(string Token);
        /// <summary>
        /// The ban list can also be exchanged whole as a DataSet through this method and
        /// GetBanListXMLFile.
        /// </summary>
        void SaveBanListXMLFile(string Token, DataSet ds);
        DataSet GetBanListXMLFile(string Token);
        bool MMAddBan(string Token, string Hash, string Name, string IP, string byAdmin, string Reason, string ProfileID, string Period, string BanMethod);
        /// <summary>
        /// Locates the entry by OrigHash and takes newHash as its replacement; returns bool like
        /// MMAddBan.
        /// </summary>
        bool MMEditBan(string Token, string OrigHash, string newHash, string Name, string IP, string byAdmin, string Reason, string ProfileID, string Period, string BanMethod);
    }
	
}
