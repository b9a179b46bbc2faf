using System;

namespace LorlaLio.BF2.Server{
	
	
	/// <summary>
	/// Raised with a message for the user when a caller lacks the right to perform an action.
	/// </summary>
	public class PermissionException : Exception{
		public PermissionException(string Message) : base(Message){
		}
	}
}
