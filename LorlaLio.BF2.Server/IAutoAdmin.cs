/*
 * Contract to fetch and store a dsdAA dataset, each call passing a token.
 */
using LorlaLio.BF2.Server.Data;

namespace LorlaLio.BF2.Server{
	public interface IAutoAdmin{
		dsdAA GetAutoAdminInfo(string Token);
		void SetAutoAdminInfo(string Token, dsdAA dsAA);
	}
}
