using System;

namespace LorlaLio.BF2.Server{
	
	
    /// <summary>
    /// Raised with a message for the user about a problem with the caller's session.
    /// </summary>
    public class SessionException : Exception{
		public SessionException(string Message) : base(Message){
		}
    }
}
