/*
 * Contract for chat: reading client and server chat buffers as string arrays, sending server chat
 * or chat under an admin name, listing admins and chat files, and fetching a chat file as bytes.
 */
using LorlaLio.BF2.Server.Data;

namespace LorlaLio.BF2.Server{
	public interface IChat{
		string[] GetClientChatBuffer(string Token);
		string[] GetServerChatBuffer(string Token);
		void SendServerChat(string Token, string ChatMessage);
		void SendAdminChat(string Token, string AdminName, string ChatMessage);
		string[] GetAdminList(string Token);
		void SetAdminName(string Token, string AdminName);
		string[] GetListChatFiles(string Token);
		byte[] GetChatFile(string Token, string LogFileName);
	}
}
