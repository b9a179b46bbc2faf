/*
 * Declares screenshot operations: RequestScreenshot takes a player name with Width, Height, XPct,
 * YPct and SampleRate, while the other calls list, fetch as bytes, check or delete screenshots by
 * name.
 */
namespace LorlaLio.BF2.Server {
	public interface IPunkbuster {
		string RequestScreenshot(string Token, string PlayerName, int Width, int Height, int XPct, int YPct, int SampleRate);
		string[] GetListScreenshots(string Token, string FromScreenshot);
		void DeleteScreenshots(string Token, string[] Screenshots);
		void DeleteAllScreenshots(string Token);
		byte[] GetScreenshot(string Token, string ScreenshotName);
		bool DoesScreenshotExist(string Token, string ScreenshotName);
	}

}
