/*
 * Passes chat calls to a Command built on the given Connection; that Command is the only state
 * kept, so every wrapper made from one Connection talks over the same link.
 */
using LorlaLio.BF2.Server.RCON;

namespace LorlaLio.BF2.Server.Local
{
	/// <summary>
	/// Chat buffers and admin chat straight through to the server scripts; Token is unused.
	/// </summary>
	public class Chat: IChat
	{
		private Command _cmd;

		public Chat(Connection con)
		{
			_cmd = new Command(con);
		}

		public string[] GetClientChatBuffer(string Token)
		{
			// Gives only lines new since the link last asked, so callers sharing one Connection
			// split the lines between them.
			return _cmd.GetClientChatBuffer();
		}

		public string[] GetServerChatBuffer(string Token)
		{
			return _cmd.GetServerChatBuffer();
		}

		public void SendServerChat(string Token, string ChatMessage)
		{
			_cmd.Say(ChatMessage);
		}

		public void SendAdminChat(string Token, string AdminName, string ChatMessage)
		{
			_cmd.SendAdminChat(AdminName, ChatMessage);
		}

		public string[] GetAdminList(string Token)
		{
			return _cmd.GetAdminList();
		}

		public void SetAdminName(string Token, string AdminName)
		{
			_cmd.SetAdminName(AdminName);
		}

		public string[] GetListChatFiles(string Token)
		{
			return _cmd.GetListChatFiles();
		}

		public byte[] GetChatFile(string Token, string LogFileName)
		{
			return _cmd.GetChatFile(LogFileName);
		}
	}
}
