using System;
using System.Security.Cryptography;
using System.Text;

namespace LorlaLio.BF2.Server.Util {
	/// <summary>
	/// Password helpers shared by the client and the daemon. A daemon keeps only
	/// GenerateMD5Hash(password), so the login hash is built on top of that stored value.
	/// </summary>
	public static class Password {
		private const string RandomChars = "abcdefghijkmnpqrstuvwxyzABCDEFGHJKLMNPQRSTUVWXYZ23456789";

		/// <summary>
		/// Eight letters and digits, used as the default RCON password of a new profile.
		/// </summary>
		public static string GenerateRandomPassword() {
			byte[] bytes = new byte[8];
			using (RandomNumberGenerator rng = RandomNumberGenerator.Create()) {
				rng.GetBytes(bytes);
			}
			StringBuilder sb = new StringBuilder(bytes.Length);
			foreach (byte b in bytes)
				sb.Append(RandomChars[b % RandomChars.Length]);
			return sb.ToString();
		}

		/// <summary>
		/// MD5 of the UTF-8 bytes as 32 lowercase hex characters; the client treats a stored
		/// password of any other length as not yet hashed.
		/// </summary>
		public static string GenerateMD5Hash(string Text) {
			byte[] hash;
			using (MD5 md5 = MD5.Create()) {
				hash = md5.ComputeHash(Encoding.UTF8.GetBytes(Text));
			}
			StringBuilder sb = new StringBuilder(32);
			foreach (byte b in hash)
				sb.Append(b.ToString("x2"));
			return sb.ToString();
		}

		/// <summary>
		/// What the client sends to ISession.Login instead of the password:
		/// MD5(challenge + MD5(password)). The daemon computes the same from its stored hash as
		/// GenerateMD5Hash(challenge + storedHash).
		/// </summary>
		public static string GeneratePasswordHash(string Challenge, string PlainPassword) {
			return GenerateMD5Hash(Challenge + GenerateMD5Hash(PlainPassword));
		}
	}
}
