/*
 * Contract with one call that takes a token and a command string and returns a string.
 */
using LorlaLio.BF2.Server.Data;

namespace LorlaLio.BF2.Server{
	public interface ICustom{
		string ExecCommand(string Token, string Command);
	}
}
