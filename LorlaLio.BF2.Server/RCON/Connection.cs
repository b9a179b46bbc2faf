using System;
using System.IO;
using System.Net.Sockets;
using System.Text;

namespace LorlaLio.BF2.Server.RCON {
	/// <summary>
	/// One logged-in link to the game server's ModManager remote console. The server greets with
	/// a digest seed, the client logs in with the MD5 of seed and password, then every command goes
	/// out as STX + line + LF and its reply ends with EOT. One link is shared by the refresh threads
	/// and the UI, so each exchange holds a lock from send to end marker.
	/// </summary>
	public class Connection {
		private const char CommandStart = '\x02';
		private const char ReplyEnd = '\x04';
		private const string SeedPrefix = "### Digest seed: ";

		private readonly object _sync = new object();
		private TcpClient _client;
		private NetworkStream _stream;
		private BufferedStream _reader;

		/// <summary>
		/// True while the link is logged in and not closed.
		/// </summary>
		public bool IsConnected {
			get { return _stream != null; }
		}

		/// <summary>
		/// Opens the link and logs in. False when the host cannot be reached within timeoutMs, or
		/// the greeting is not a ModManager one, or the password is refused.
		/// </summary>
		public bool Open(string host, int port, string password, int timeoutMs) {
			lock (_sync) {
				Close();
				TcpClient client = new TcpClient();
				try {
					IAsyncResult ar = client.BeginConnect(host, port, null, null);
					if (!ar.AsyncWaitHandle.WaitOne(timeoutMs)) {
						client.Close();
						return false;
					}
					client.EndConnect(ar);
					client.ReceiveTimeout = timeoutMs;
					client.SendTimeout = timeoutMs;
					NetworkStream stream = client.GetStream();
					BufferedStream reader = new BufferedStream(stream);

					string seed = null;
					// The greeting ends with an empty line.
					string line = ReadUntil(reader, '\n');
					while (line != null && line.TrimEnd('\r').Length > 0) {
						if (line.StartsWith(SeedPrefix))
							seed = line.Substring(SeedPrefix.Length).Trim();
						line = ReadUntil(reader, '\n');
					}
					if (seed == null) {
						client.Close();
						return false;
					}

					Write(stream, "login " + Util.Password.GenerateMD5Hash(seed + password) + "\n");
					string answer = ReadUntil(reader, '\n');
					if (answer == null || !answer.StartsWith("Authentication successful")) {
						client.Close();
						return false;
					}
					_client = client;
					_stream = stream;
					_reader = reader;
					return true;
				} catch (SocketException) {
					client.Close();
					return false;
				} catch (IOException) {
					client.Close();
					return false;
				} catch (ObjectDisposedException) {
					client.Close();
					return false;
				}
			}
		}

		/// <summary>
		/// Sends one command line and returns its reply without the end marker. A broken link is
		/// closed and the IOException passes to the caller.
		/// </summary>
		public string Send(string command) {
			lock (_sync) {
				if (_stream == null)
					throw new InvalidOperationException("Not connected to the game server's remote console.");
				try {
					Write(_stream, CommandStart + command.Replace("\n", " ").Replace("\r", " ") + "\n");
					string reply = ReadUntil(_reader, ReplyEnd);
					if (reply == null)
						throw new IOException("The game server closed the remote console link.");
					return reply;
				} catch (IOException) {
					Close();
					throw;
				}
			}
		}

		public void Close() {
			lock (_sync) {
				if (_client != null)
					_client.Close();
				_client = null;
				_stream = null;
				_reader = null;
			}
		}

		private static void Write(NetworkStream stream, string text) {
			byte[] data = Encoding.UTF8.GetBytes(text);
			stream.Write(data, 0, data.Length);
		}

		/// <summary>
		/// Reads up to the end byte and returns the text before it; null when the link closes first.
		/// </summary>
		private static string ReadUntil(Stream stream, char end) {
			MemoryStream buffer = new MemoryStream();
			int b;
			while ((b = stream.ReadByte()) != -1) {
				if (b == end)
					return Encoding.UTF8.GetString(buffer.ToArray());
				buffer.WriteByte((byte) b);
			}
			return null;
		}
	}
}
