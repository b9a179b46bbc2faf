/*
 * Gets and sets score info as one dsdScoreInfo, each taking a Token.
 */
namespace LorlaLio.BF2.Server {
	using LorlaLio.BF2.Server.Data;

	public interface IScoring {
		dsdScoreInfo GetScoreInfo(string Token);
		void SetScoreInfo(string Token, dsdScoreInfo dsScoreInfo);
	}

}
