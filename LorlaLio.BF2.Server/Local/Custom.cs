using LorlaLio.BF2.Server.RCON;

namespace LorlaLio.BF2.Server.Local
{
	/// <summary>
	/// Sends the line as it is (e.g. "exec sv.save") and returns the raw reply; Token is unused.
	/// </summary>
	public class Custom: ICustom
	{
		private Command _cmd;

		public Custom(Connection con)
		{
			_cmd = new Command(con);
		}

		public string ExecCommand(string Token, string Command)
		{
			return _cmd.ExecCommand(Command);
		}
	}
}
