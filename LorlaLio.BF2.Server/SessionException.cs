/*
 * Serializable exception that carries only a message; the protected constructor lets serialization
 * rebuild it from SerializationInfo.
 */
using System;
using System.Runtime.Serialization;

namespace LorlaLio.BF2.Server{
	
	
    [Serializable]
    public class SessionException : Exception{
		public SessionException(string Message) : base(Message){
		}
		protected SessionException(SerializationInfo info, StreamingContext context) : base(info, context){
		}
    }
}
