/*
 * Edits the server's reserved-slot nickname list through RCON commands, sending a save command
 * after each add, remove or clear; listing the names sends none.
 */
using LorlaLio.BF2.Server.RCON;

namespace LorlaLio.BF2.Server.Local
{
	public class ReservedSlots: IReservedSlots
	{
		private Command _cmd;

		public ReservedSlots(Connection con)
		{
			_cmd = new Command(con);
		}

		public void AddName(string Token, string Name)
		{
			_cmd.ResSlotsAddNick(Name);
			_cmd.ResSlotsSave();
		}

		public string[] GetNames(string Token)
		{
			return _cmd.ResSlotsList();
		}

		public void RemoveName(string Token, string Name)
		{
			_cmd.ResSlotsRemoveNick(Name);
			_cmd.ResSlotsSave();
		}

		public void ClearNames(string Token)
		{
			_cmd.ResSlotsClear();
			_cmd.ResSlotsSave();
		}
	}
}
