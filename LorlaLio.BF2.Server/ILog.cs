/*
 * Contract for reading log entries, either all of them or from a given last log ID, listing and
 * downloading log and chat files as bytes, and appending a log entry.
 */
using LorlaLio.BF2.Server.Data;

namespace LorlaLio.BF2.Server{
	public interface ILog{
		dsdLog GetLogs(string Token);
		dsdLog GetLogsFrom(string Token, int LastLogID);
		string[] GetListLogFiles(string Token);
		byte[] GetLogFile(string Token, string LogFileName);
		string[] GetListChatFiles(string Token);
		byte[] GetChatFile(string Token, string LogFileName);
		void WriteLogEntry(string Token, string LogText);
	}
}
