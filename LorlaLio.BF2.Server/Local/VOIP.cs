/*
 * Gets and sets the server's VOIP settings as a dsdVOIP object, passing each call straight to a
 * Command built on the given connection.
 */
using LorlaLio.BF2.Server.Data;
using LorlaLio.BF2.Server.RCON;

namespace LorlaLio.BF2.Server.Local
{
	public class VOIP: IVOIP
	{
		private Command _cmd;

		public VOIP(Connection con)
		{
			_cmd = new Command(con);
		}

		#region IVOIP Members

		public dsdVOIP GetVOIPInfo(string Token)
		{
			return _cmd.GetVOIPInfo();
		}

		public void SetVOIPInfo(string Token, dsdVOIP dsVOIPInfo)
		{
			_cmd.SetVOIPInfo(dsVOIPInfo);
		}

		#endregion
	}
}
