/*
 * Reads, clears, adds and removes reserved-slot names, each taking a Token.
 */
namespace LorlaLio.BF2.Server {
	public interface IReservedSlots {
		string[] GetNames(string Token);
		void ClearNames(string Token);
		void AddName(string Token, string Name);
		void RemoveName(string Token, string Name);
	}
}
